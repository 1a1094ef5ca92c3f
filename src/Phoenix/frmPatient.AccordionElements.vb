' Mirrors the form's layout groups and items as accordion elements, so the accordion reflects the
' layout tree. Each element's Tag holds the name of its layout source. AddAccordionElementToParent
' uses that Tag to nest each new element under the element made for its layout parent, so parent
' groups must be added before their children.
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraLayout

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    Private Sub AddAccordionGroup(accordion As AccordionControl, childGroup As LayoutControlGroup)
        ' The three named groups are built as standalone Group elements and kept in form fields,
        ' so other code can reach them directly.
        Select Case childGroup.Name
            Case "lcgCase1Ins1"
                accPrimaryName = New AccordionControlElement(ElementStyle.Group)
                accPrimaryName.Text = childGroup.Text
                accPrimaryName.Tag = childGroup.Name
                AddAccordionElementToParent(accordion, childGroup, accPrimaryName)
            Case "lcgCase1Ins2"
                accSecondaryName = New AccordionControlElement(ElementStyle.Group)
                accSecondaryName.Text = childGroup.Text
                accSecondaryName.Tag = childGroup.Name
                AddAccordionElementToParent(accordion, childGroup, accSecondaryName)
            Case "lcgCase1Ins3"
                accTertiaryName = New AccordionControlElement(ElementStyle.Group)
                accTertiaryName.Text = childGroup.Text
                accTertiaryName.Tag = childGroup.Name
                AddAccordionElementToParent(accordion, childGroup, accTertiaryName)
            Case Else
                Dim accGroup = accordion.AddGroup
                ' Drops the first three characters of the layout name, e.g. "lcgNotes" becomes
                ' "accNotes".
                accGroup.Name = "acc" & childGroup.Name.Substring(3)
                accGroup.Text = childGroup.Text
                accGroup.Tag = childGroup.Name
                AddAccordionElementToParent(accordion, childGroup, accGroup)
        End Select
    End Sub
    Private Sub AddAccordionItem(accordion As AccordionControl, item As LayoutControlItem)
        Dim accItem = accordion.AddItem
        accItem.Text = item.Text
        accItem.Tag = item.Name
        ' Clicks on the layout item route to the accordion section handler.
        AddHandler item.Click, AddressOf accSections_Click
        AddAccordionElementToParent(accordion, item, accItem)
    End Sub
    Private Sub AddAccordionElementToParent(accordion As AccordionControl, item As BaseLayoutItem, element As AccordionControlElement)
        If item.Parent Is Nothing Then Exit Sub
        ' Matches on Tag against the layout parent's name, so a parent not yet mirrored gives no
        ' match.
        Dim p = accordion.GetElements.FirstOrDefault(Function(x) x.Tag IsNot Nothing AndAlso String.Compare(DirectCast(x.Tag, String), DirectCast(item.Parent, LayoutControlGroup).Name) = 0)
        ' With no matching parent, the element is left unnested.
        If p IsNot Nothing Then
            p.Elements.Add(element)
        End If
    End Sub
End Class
