''' <summary>
''' Pops up a checked list just under the textbox held in gloListboxTextbox, which must be set
''' before the form loads. Choices come from that textbox's comma-separated Tag, and entries already
''' in its Text start checked. OK writes the checked entries back to the Text joined by a comma and
''' space, while Cancel leaves it unchanged.
''' </summary>
Public Class frmCheckedListBox

    Private Sub frmCheckedListBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer
        Dim j As Integer
        Dim strarray() As String
        Dim position As Point


        'Added to prevent exceptions that can occur when forcing this list from closing it screws up the textbox and the code below so just exit
        If gloListboxTextbox Is Nothing Then Close() : Exit Sub


        'SET LIST AVAILABLE AND DO THE CHECKED LIST
        strarray = gloListboxTextbox.Tag.ToString.Split(",")
        lstBox.Items.Clear()
        For i = 0 To UBound(strarray)
            lstBox.Items.Add(strarray(i).Trim)
        Next

        'CHECK SELECTED ITEMS
        If lstBox.Items.Count > 0 And gloListboxTextbox.Text.Trim <> "" Then
            strarray = gloListboxTextbox.Text.Split(",")
            For i = 0 To UBound(strarray)
                If strarray(i).Trim <> "" Then
                    For j = 0 To lstBox.Items.Count - 1
                        ' Matching ignores case, so Text "red" checks an item "Red", and a
                        ' repeated Tag entry gets every copy checked.
                        If lstBox.Items.Item(j).ToString.ToUpper = strarray(i).Trim.ToUpper Then
                            lstBox.SetItemChecked(j, True)
                        End If
                    Next
                End If
            Next
        End If


        'SET FORM POSITION AND SIZE
        Me.Width = gloListboxTextbox.Width
        position = gloListboxTextbox.PointToScreen(New Point(0, 0))
        Me.Location = position
        ' Moving down by the textbox height opens the list just below the textbox instead of over
        ' it.
        Me.Top = Me.Top + gloListboxTextbox.Height

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim i As Integer
        Dim strList As String

        strList = ""

        If lstBox.Items.Count > 0 Then
            For i = 0 To lstBox.Items.Count - 1
                If lstBox.GetItemChecked(i) = True Then
                    strList = strList + lstBox.Items.Item(i).ToString + ", "
                End If
            Next
        End If

        ' Checking A and C builds "A, C, ", and dropping the last two characters leaves "A, C".
        ' With nothing checked, the Text is cleared.
        If strList.Length > 2 Then
            gloListboxTextbox.Text = strList.Substring(0, strList.Length - 2)
        Else
            gloListboxTextbox.Text = ""
        End If

        Me.Close()

    End Sub
End Class
