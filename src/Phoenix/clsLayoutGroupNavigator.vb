' Moves keyboard focus to the next or previous layout group of a LayoutControl. Navigate gathers
' every group nested under the root, sorts them by left edge and then top edge, finds the group
' around the focused control, and steps iDirection from there. A step past either end does
' nothing. Otherwise the target group is expanded and focus goes to its first control.
Imports DevExpress.XtraLayout

''' <summary>
''' Ctrl+Down / Ctrl+Up on the record forms: moves the focus to the next or previous layout group
''' of a LayoutControl, in visual order.
''' </summary>
Public Class clsLayoutGroupNavigator

    Public Shared Sub Navigate(ByVal layout As LayoutControl, ByVal iDirection As Integer)
        Dim groups As List(Of LayoutControlGroup) = SortGroupsByVisualOrder(GetAllGroups(layout.Root))
        ' The group of the item that holds the focus; with none, Down goes to the first group.
        Dim iCurrent As Integer = -1
        For Each item As BaseLayoutItem In layout.Items
            Dim lci As LayoutControlItem = TryCast(item, LayoutControlItem)
            ' If several items report focus, the last one wins. An item directly under the root
            ' gives -1, because GetAllGroups never lists the root.
            If lci IsNot Nothing AndAlso lci.Control IsNot Nothing AndAlso lci.Control.ContainsFocus Then iCurrent = groups.IndexOf(FindParentGroup(lci))
        Next
        Dim iNext As Integer = iCurrent + iDirection
        ' Example: with 3 groups and focus in the last (index 2), Down gives 3 and nothing
        ' happens. Up with no focus gives -2, which also stops here.
        If iNext < 0 OrElse iNext >= groups.Count Then Exit Sub
        groups(iNext).Expanded = True
        layout.FocusHelper.FocusFirstInGroup(groups(iNext), False)
    End Sub
    Private Shared Function SortGroupsByVisualOrder(ByVal groups As List(Of DevExpress.XtraLayout.LayoutControlGroup)) As List(Of DevExpress.XtraLayout.LayoutControlGroup)

        ' Sorting by left edge first visits columns of groups one after another, top to bottom
        ' within each column.
        Return groups.OrderBy(Function(g) g.Bounds.X).ThenBy(Function(g) g.Bounds.Y).ToList()

    End Function
    Private Shared Function GetAllGroups(root As DevExpress.XtraLayout.LayoutControlGroup) As List(Of DevExpress.XtraLayout.LayoutControlGroup)
        Dim result As New List(Of DevExpress.XtraLayout.LayoutControlGroup)
        ' Depth first: each group is followed by its own nested groups, and the root itself is not
        ' added.
        For Each item As DevExpress.XtraLayout.BaseLayoutItem In root.Items
            If TypeOf item Is DevExpress.XtraLayout.LayoutControlGroup Then
                Dim group = DirectCast(item, DevExpress.XtraLayout.LayoutControlGroup)
                result.Add(group)
                result.AddRange(GetAllGroups(group))
            End If
        Next
        Return result
    End Function
    Private Shared Function FindParentGroup(item As DevExpress.XtraLayout.BaseLayoutItem) As DevExpress.XtraLayout.LayoutControlGroup
        Dim parent = item.Parent
        ' Walks up past parents that are not groups. The result is Nothing when no group encloses
        ' the item.
        While parent IsNot Nothing AndAlso Not TypeOf parent Is DevExpress.XtraLayout.LayoutControlGroup
            parent = parent.Parent
        End While
        Return TryCast(parent, DevExpress.XtraLayout.LayoutControlGroup)
    End Function

End Class
