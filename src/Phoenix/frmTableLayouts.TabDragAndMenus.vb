' Lets the user reorder and show or hide the tab pages of two tab controls, tabsVisit and
' tabsTreatment, with one identical set of handlers for each control. Dragging works in three
' steps: MouseDown stores the press point in a per-control field, MouseMove starts a drag once the
' pointer leaves a small box around that point, and DragOver swaps pages as the pointer crosses
' tab headers. Each context menu is rebuilt every time it opens, so its checked items match the
' pages currently shown. Clicking a menu item then adds or removes the matching page.
Partial Public Class frmTableLayouts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The stored point is in tabsVisit client coordinates, the same space as e.X and e.Y in
    ''' MouseMove, so the two can be compared directly.
    ''' </summary>
    Private Sub tabsVisit_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tabsVisit.MouseDown

        pntVisitDragStartPosition = New Point(e.X, e.Y)

    End Sub

    Private Sub tabsVisit_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tabsVisit.MouseMove

        If e.Button = MouseButtons.Left Then
            ' A zero-size rectangle at the press point grows by DragSize on every side. If
            ' DragSize is 4x4, a press at (50,10) gives a box from (46,6) with size 8x8, so moving
            ' to (55,10) starts a drag and moving to (52,11) does not.
            Dim dragRect As Rectangle = _
                New Rectangle(pntVisitDragStartPosition, System.Drawing.Size.Empty)
            dragRect.Inflate(SystemInformation.DragSize)

            'Find the page we're hovering over, if any
            Dim hoverPage As TabPage = HoverVisitTab()
            ' The hover page is Nothing when the pointer is over the control but not over any tab
            ' header, and then no drag starts.
            If Not (hoverPage Is Nothing) Then
                'Start dragging once the mouse has left the drag rectangle
                If Not dragRect.Contains(e.X, e.Y) Then
                    ' The TabPage object itself is the drag data, and DragOver reads it back by
                    ' type. DoDragDrop does not return until the drag ends, and the reordering
                    ' happens inside DragOver while the drag is running.
                    tabsVisit.DoDragDrop(hoverPage, DragDropEffects.All)
                    ' Clearing the start point after the drag ends means the next drag must again
                    ' move away from a fresh press point.
                    pntVisitDragStartPosition = Point.Empty
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Pages are reordered live as the pointer moves over headers, rather than on drop, and each
    ''' swap is shown immediately.
    ''' </summary>
    Private Sub tabsVisit_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles tabsVisit.DragOver

        ' HoverVisitTab reads the live cursor position, not e.X and e.Y, to find which header is
        ' under the pointer.
        Dim hoverPage As TabPage = HoverVisitTab()
        ' Showing no effect over the page body or empty strip area tells the user a drop there
        ' does nothing.
        If hoverPage Is Nothing Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If

        ' Check if dragged item is a TabPage
        If Not e.Data.GetDataPresent(GetType(TabPage)) Then
            ' For data that is not a TabPage, the handler returns before setting Effect, so the
            ' effect stays as it arrived.
            Exit Sub
        End If

        e.Effect = DragDropEffects.Move
        Dim dragPage As TabPage = CType(e.Data.GetData(GetType(TabPage)), TabPage)

        ' Ignore if over the same page
        If hoverPage Is dragPage Then
            ' After a swap, the dragged page moves under the pointer, so on the next DragOver
            ' hoverPage is dragPage. This check stops the two pages from swapping straight back.
            Exit Sub
        End If

        ' GetTabRect returns client coordinates, while DragEventArgs X and Y are screen
        ' coordinates, so the point is converted before testing.
        Dim tabRect As Rectangle = tabsVisit.GetTabRect(tabsVisit.TabPages.IndexOf(hoverPage))
        ' Shrinking by 3 on each side means the pointer must be well inside the header. A tab at
        ' (100,0) of size 80x20 becomes (103,3) of size 74x14, so a pointer resting on the border
        ' between two tabs triggers no swap.
        tabRect.Inflate(-3, -3)
        If tabRect.Contains(tabsVisit.PointToClient(New Point(e.X, e.Y))) Then
            'Swap the 2 tab pages
            SwapVisitTabPages(dragPage, hoverPage)

            ' select the dragged tabpage
            tabsVisit.SelectedTab = dragPage
        End If
    End Sub

    ''' <summary>
    ''' Scans the headers from left to right and returns the first one whose rectangle holds the
    ''' cursor. Nothing is returned when no header matches or the control has no pages.
    ''' </summary>
    Private Function HoverVisitTab() As TabPage
        Dim i As Integer

        Dim hoverpage As TabPage 'this is the page we want to calculate
        For i = 0 To tabsVisit.TabCount - 1
            'Check if the mouse is over this TabPage
            If (tabsVisit.GetTabRect(i).Contains(tabsVisit.PointToClient([Cursor].Position))) Then
                hoverpage = tabsVisit.TabPages(i)
                Exit For
            End If
        Next

        Return hoverpage
    End Function
    'Swaps the locations of two TabPages within the TabControl
    Private Sub SwapVisitTabPages(ByVal tp1 As TabPage, ByVal tp2 As TabPage)
        ' Both indexes are read before any write, because once the first assignment moves a page,
        ' IndexOf would give different positions. Both pages must already be in tabsVisit.
        Dim index1 As Integer = tabsVisit.TabPages.IndexOf(tp1)
        Dim index2 As Integer = tabsVisit.TabPages.IndexOf(tp2)

        ' Writing each page into the other's slot swaps their order without changing the page
        ' count. For example, pages at 1 and 3 end up at 3 and 1.
        tabsVisit.TabPages(index1) = tp2
        tabsVisit.TabPages(index2) = tp1
    End Sub

    ''' <summary>
    ''' The tabsTreatment handlers below repeat the tabsVisit drag logic, using their own
    ''' start-point field and their own hover and swap helpers.
    ''' </summary>
    Private Sub tabsTreatment_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tabsTreatment.MouseDown

        pntTreatmentDragStartPosition = New Point(e.X, e.Y)

    End Sub

    ''' <summary>
    ''' The same drag threshold as tabsVisit applies here, measured from the point stored by
    ''' tabsTreatment_MouseDown.
    ''' </summary>
    Private Sub tabsTreatment_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tabsTreatment.MouseMove

        If e.Button = MouseButtons.Left Then
            Dim dragRect As Rectangle = _
                New Rectangle(pntTreatmentDragStartPosition, System.Drawing.Size.Empty)
            dragRect.Inflate(SystemInformation.DragSize)

            'Find the page we're hovering over, if any
            Dim hoverPage As TabPage = HoverTreatmentTab()
            If Not (hoverPage Is Nothing) Then
                'Start dragging once the mouse has left the drag rectangle
                If Not dragRect.Contains(e.X, e.Y) Then
                    tabsTreatment.DoDragDrop(hoverPage, DragDropEffects.All)
                    pntTreatmentDragStartPosition = Point.Empty
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Live swapping works as in tabsVisit_DragOver, including the 3-pixel shrink and the same-page
    ''' check that prevents swapping back.
    ''' </summary>
    Private Sub tabsTreatment_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles tabsTreatment.DragOver

        Dim hoverPage As TabPage = HoverTreatmentTab()
        If hoverPage Is Nothing Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If

        ' Check if dragged item is a TabPage
        If Not e.Data.GetDataPresent(GetType(TabPage)) Then
            Exit Sub
        End If

        e.Effect = DragDropEffects.Move
        Dim dragPage As TabPage = CType(e.Data.GetData(GetType(TabPage)), TabPage)

        ' Ignore if over the same page
        If hoverPage Is dragPage Then
            Exit Sub
        End If

        Dim tabRect As Rectangle = tabsTreatment.GetTabRect(tabsTreatment.TabPages.IndexOf(hoverPage))
        tabRect.Inflate(-3, -3)
        If tabRect.Contains(tabsTreatment.PointToClient(New Point(e.X, e.Y))) Then
            'Swap the 2 tab pages
            SwapTreatmentTabPages(dragPage, hoverPage)

            ' select the dragged tabpage
            tabsTreatment.SelectedTab = dragPage
        End If
    End Sub

    ''' <summary>
    ''' Returns the first tabsTreatment header under the cursor, or Nothing when there is none.
    ''' </summary>
    Private Function HoverTreatmentTab() As TabPage
        Dim i As Integer

        Dim hoverpage As TabPage 'this is the page we want to calculate
        For i = 0 To tabsTreatment.TabCount - 1
            'Check if the mouse is over this TabPage
            If (tabsTreatment.GetTabRect(i).Contains(tabsTreatment.PointToClient([Cursor].Position))) Then
                hoverpage = tabsTreatment.TabPages(i)
                Exit For
            End If
        Next

        Return hoverpage
    End Function
    'Swaps the locations of two TabPages within the TabControl
    Private Sub SwapTreatmentTabPages(ByVal tp1 As TabPage, ByVal tp2 As TabPage)
        ' Both indexes are taken before either write, so the second assignment still targets the
        ' original slot.
        Dim index1 As Integer = tabsTreatment.TabPages.IndexOf(tp1)
        Dim index2 As Integer = tabsTreatment.TabPages.IndexOf(tp2)

        tabsTreatment.TabPages(index1) = tp2
        tabsTreatment.TabPages(index2) = tp1
    End Sub

    ''' <summary>
    ''' Rebuilds the menu on every opening. Clearing it first means each item is added at most once,
    ''' since both passes below add to an empty list.
    ''' </summary>
    Private Sub mnuShowVisitTabs_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxShowVisitTabs.Opening

        ' Clear shown items
        ctxShowVisitTabs.Items.Clear()

        ' Check shown items and add to menu as checked
        If tabsVisit.TabCount > 0 Then
            Dim iCtr As Integer
            ' Shown pages are listed first, checked, in their current tab order. If the tabs are
            ' Goals then Plan, the menu starts with Goals and Plan, both checked.
            For iCtr = 0 To tabsVisit.TabCount - 1
                ' Matching is by the page's Name property. A page whose Name is not listed here is
                ' skipped, so its menu item is added unchecked by the second pass.
                Select Case tabsVisit.TabPages(iCtr).Name
                    Case "tabSupportingDocs"
                        mnuSupportingDocs.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuSupportingDocs)
                    Case "tabFunctionalActivity"
                        mnuFunctionalActivity.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuFunctionalActivity)
                    Case "tabOA"
                        mnuObjectiveAssessment.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuObjectiveAssessment)
                    Case "tabGoals"
                        mnuGoals.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuGoals)
                    Case "tabPlan"
                        mnuPlan.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuPlan)
                    Case "tabNarrative"
                        mnuNarrative.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuNarrative)
                    Case "tabTodaysRx"
                        mnuTodaysTreatment.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuTodaysTreatment)
                    Case "tabPreOA"
                        mnuPreObjectiveAssessment.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuPreObjectiveAssessment)
                    Case "tabPreFA"
                        mnuPreFunctionalAssessment.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuPreFunctionalAssessment)
                    Case "tabPostOA"
                        mnuPostObjectiveAssessment.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuPostObjectiveAssessment)
                    Case "tabPostFA"
                        mnuPostFunctionalAssessment.Checked = True
                        ctxShowVisitTabs.Items.Add(mnuPostFunctionalAssessment)
                End Select
            Next
        End If

        ' Add all remaining items as unchecked
        If Not ctxShowVisitTabs.Items.Contains(mnuSupportingDocs) Then
            ' Items not added by the first pass are appended unchecked in this fixed order. With
            ' only Goals and Plan shown, the list goes on with SupportingDocs, FunctionalActivity,
            ' ObjectiveAssessment and the rest.
            mnuSupportingDocs.Checked = False
            ctxShowVisitTabs.Items.Add(mnuSupportingDocs)
        End If
        If Not ctxShowVisitTabs.Items.Contains(mnuFunctionalActivity) Then
            mnuFunctionalActivity.Checked = False
            ctxShowVisitTabs.Items.Add(mnuFunctionalActivity)
        End If
        If Not ctxShowVisitTabs.Items.Contains(mnuObjectiveAssessment) Then
            mnuObjectiveAssessment.Checked = False
            ctxShowVisitTabs.Items.Add(mnuObjectiveAssessment)
        End If
        If Not ctxShowVisitTabs.Items.Contains(mnuGoals) Then
            mnuGoals.Checked = False
            ctxShowVisitTabs.Items.Add(mnuGoals)
        End If
        If Not ctxShowVisitTabs.Items.Contains(mnuPlan) Then
            mnuPlan.Checked = False
            ctxShowVisitTabs.Items.Add(mnuPlan)
        End If
        If Not ctxShowVisitTabs.Items.Contains(mnuNarrative) Then
            mnuNarrative.Checked = False
            ctxShowVisitTabs.Items.Add(mnuNarrative)
        End If
        If Not ctxShowVisitTabs.Items.Contains(mnuTodaysTreatment) Then
            mnuTodaysTreatment.Checked = False
            ctxShowVisitTabs.Items.Add(mnuTodaysTreatment)
        End If
        If Not ctxShowVisitTabs.Items.Contains(mnuPreFunctionalAssessment) Then
            mnuPreFunctionalAssessment.Checked = False
            ctxShowVisitTabs.Items.Add(mnuPreFunctionalAssessment)
        End If
        If Not ctxShowVisitTabs.Items.Contains(mnuPreObjectiveAssessment) Then
            mnuPreObjectiveAssessment.Checked = False
            ctxShowVisitTabs.Items.Add(mnuPreObjectiveAssessment)
        End If
        If Not ctxShowVisitTabs.Items.Contains(mnuPostObjectiveAssessment) Then
            mnuPostObjectiveAssessment.Checked = False
            ctxShowVisitTabs.Items.Add(mnuPostObjectiveAssessment)
        End If
        If Not ctxShowVisitTabs.Items.Contains(mnuPostFunctionalAssessment) Then
            mnuPostFunctionalAssessment.Checked = False
            ctxShowVisitTabs.Items.Add(mnuPostFunctionalAssessment)
        End If

    End Sub

    ''' <summary>
    ''' The item's Checked state at click time decides the action: checked adds the page and
    ''' unchecked removes it. TabPages.Add appends, so a page shown again appears as the last tab,
    ''' whatever its earlier position.
    ''' </summary>
    Private Sub mnuSupportingDocs_Click(sender As Object, e As System.EventArgs) Handles mnuSupportingDocs.Click
        If mnuSupportingDocs.Checked Then
            tabsVisit.TabPages.Add(tabSupportingDocs)
        Else
            tabsVisit.TabPages.Remove(tabSupportingDocs)
        End If
    End Sub

    ''' <summary>
    ''' Same add-or-remove rule as above, for tabFunctionalActivity.
    ''' </summary>
    Private Sub mnuFunctionalActivity_Click(sender As Object, e As System.EventArgs) Handles mnuFunctionalActivity.Click
        If mnuFunctionalActivity.Checked Then
            tabsVisit.TabPages.Add(tabFunctionalActivity)
        Else
            tabsVisit.TabPages.Remove(tabFunctionalActivity)
        End If
    End Sub

    Private Sub mnuObjectiveAssessment_Click(sender As Object, e As System.EventArgs) Handles mnuObjectiveAssessment.Click
        If mnuObjectiveAssessment.Checked Then
            tabsVisit.TabPages.Add(tabOA)
        Else
            tabsVisit.TabPages.Remove(tabOA)
        End If
    End Sub

    Private Sub mnuGoals_Click(sender As Object, e As System.EventArgs) Handles mnuGoals.Click
        If mnuGoals.Checked Then
            tabsVisit.TabPages.Add(tabGoals)
        Else
            tabsVisit.TabPages.Remove(tabGoals)
        End If
    End Sub

    Private Sub mnuPlan_Click(sender As Object, e As System.EventArgs) Handles mnuPlan.Click
        If mnuPlan.Checked Then
            tabsVisit.TabPages.Add(tabPlan)
        Else
            tabsVisit.TabPages.Remove(tabPlan)
        End If
    End Sub

    Private Sub mnuNarrative_Click(sender As Object, e As System.EventArgs) Handles mnuNarrative.Click
        If mnuNarrative.Checked Then
            tabsVisit.TabPages.Add(tabNarrative)
        Else
            tabsVisit.TabPages.Remove(tabNarrative)
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the tabTodaysRx page, which belongs to tabsVisit, not to tabsTreatment.
    ''' </summary>
    Private Sub mnuTodaysTreatment_Click(sender As Object, e As System.EventArgs) Handles mnuTodaysTreatment.Click
        If mnuTodaysTreatment.Checked Then
            tabsVisit.TabPages.Add(tabTodaysRx)
        Else
            tabsVisit.TabPages.Remove(tabTodaysRx)
        End If
    End Sub

    Private Sub mnuPreFunctionalAssessment_Click(sender As Object, e As System.EventArgs) Handles mnuPreFunctionalAssessment.Click
        If mnuPreFunctionalAssessment.Checked Then
            tabsVisit.TabPages.Add(tabPreFA)
        Else
            tabsVisit.TabPages.Remove(tabPreFA)
        End If
    End Sub

    Private Sub mnuPreObjectiveAssessment_Click(sender As Object, e As System.EventArgs) Handles mnuPreObjectiveAssessment.Click
        If mnuPreObjectiveAssessment.Checked Then
            tabsVisit.TabPages.Add(tabPreOA)
        Else
            tabsVisit.TabPages.Remove(tabPreOA)
        End If
    End Sub

    Private Sub mnuPostObjectiveAssessment_Click(sender As Object, e As System.EventArgs) Handles mnuPostObjectiveAssessment.Click
        If mnuPostObjectiveAssessment.Checked Then
            tabsVisit.TabPages.Add(tabPostOA)
        Else
            tabsVisit.TabPages.Remove(tabPostOA)
        End If
    End Sub

    Private Sub mnuPostFunctionalAssessment_Click(sender As Object, e As System.EventArgs) Handles mnuPostFunctionalAssessment.Click
        If mnuPostFunctionalAssessment.Checked Then
            tabsVisit.TabPages.Add(tabPostFA)
        Else
            tabsVisit.TabPages.Remove(tabPostFA)
        End If
    End Sub

    ''' <summary>
    ''' Closes the form. Nothing in this file saves the tab order or visibility before closing.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the tabsTreatment menu in the same two passes: shown pages first, checked and in
    ''' tab order, then the rest unchecked in a fixed order.
    ''' </summary>
    Private Sub ctxMnuTodaysTreatment_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ctxMnuTodaysTreatment.Opening
        ' Clear shown items
        ctxMnuTodaysTreatment.Items.Clear()

        ' Check shown items and add to menu as checked
        If tabsTreatment.TabCount > 0 Then
            Dim iCtr As Integer
            For iCtr = 0 To tabsTreatment.TabCount - 1
                ' Matching is by page Name, as in the visit menu. An unlisted name drops out of
                ' the checked pass and is added unchecked by the second pass.
                Select Case tabsTreatment.TabPages(iCtr).Name
                    Case "tabTreatment"
                        mnuTreatments.Checked = True
                        ctxMnuTodaysTreatment.Items.Add(mnuTreatments)
                    Case "tabGym"
                        mnuGymProgram.Checked = True
                        ctxMnuTodaysTreatment.Items.Add(mnuGymProgram)
                    Case "tabHome"
                        mnuHomeProgram.Checked = True
                        ctxMnuTodaysTreatment.Items.Add(mnuHomeProgram)
                    Case "tabTherex"
                        mnuTherex.Checked = True
                        ctxMnuTodaysTreatment.Items.Add(mnuTherex)
                End Select
            Next
        End If

        ' Add all remaining items as unchecked
        If Not ctxMnuTodaysTreatment.Items.Contains(mnuTreatments) Then
            mnuTreatments.Checked = False
            ctxMnuTodaysTreatment.Items.Add(mnuTreatments)
        End If
        If Not ctxMnuTodaysTreatment.Items.Contains(mnuGymProgram) Then
            mnuGymProgram.Checked = False
            ctxMnuTodaysTreatment.Items.Add(mnuGymProgram)
        End If
        If Not ctxMnuTodaysTreatment.Items.Contains(mnuHomeProgram) Then
            mnuHomeProgram.Checked = False
            ctxMnuTodaysTreatment.Items.Add(mnuHomeProgram)
        End If
        If Not ctxMnuTodaysTreatment.Items.Contains(mnuTherex) Then
            mnuTherex.Checked = False
            ctxMnuTodaysTreatment.Items.Add(mnuTherex)
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes tabTreatment according to the item's Checked state. A page shown again goes
    ''' to the end of tabsTreatment.
    ''' </summary>
    Private Sub mnuTreatments_Click(sender As Object, e As System.EventArgs) Handles mnuTreatments.Click
        If mnuTreatments.Checked Then
            tabsTreatment.TabPages.Add(tabTreatment)
        Else
            tabsTreatment.TabPages.Remove(tabTreatment)
        End If
    End Sub
    Private Sub mnuGymProgram_Click(sender As Object, e As System.EventArgs) Handles mnuGymProgram.Click
        If mnuGymProgram.Checked Then
            tabsTreatment.TabPages.Add(tabGym)
        Else
            tabsTreatment.TabPages.Remove(tabGym)
        End If
    End Sub
    Private Sub mnuHomeProgram_Click(sender As Object, e As System.EventArgs) Handles mnuHomeProgram.Click
        If mnuHomeProgram.Checked Then
            tabsTreatment.TabPages.Add(tabHome)
        Else
            tabsTreatment.TabPages.Remove(tabHome)
        End If
    End Sub
    ''' <summary>
    ''' Same rule for tabTherex. Because the page is appended, it lands after any pages the user has
    ''' reordered.
    ''' </summary>
    Private Sub mnuTherex_Click(sender As Object, e As System.EventArgs) Handles mnuTherex.Click
        If mnuTherex.Checked Then
            tabsTreatment.TabPages.Add(tabTherex)
        Else
            tabsTreatment.TabPages.Remove(tabTherex)
        End If
    End Sub

End Class
