''' <summary>
''' Provides a keypad dialog for building a short text value, such as a number followed by words,
''' and hands it back through the shared gloLookupResult. Load clears that result and fills two
''' lists from the PK_UNITS and PK_OTHER tables. Keypad buttons and list picks append to txtInsert,
''' and the plus and minus buttons go through NumChange to adjust the first number in the text. OK
''' stores the text and Cancel stores the {CANCEL} marker, and both then close the form, so a caller
''' reads the result once the dialog has closed.
''' </summary>
Friend Class frmNumPick

    Private Sub cmdBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBack.Click
        ' Guarded so that Back on an empty box does nothing, instead of asking Substring for a
        ' negative length.
        If Len(txtInsert.Text) > 0 Then
            txtInsert.Text = txtInsert.Text.Substring(0, txtInsert.Text.Length - 1)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' A fixed marker lets the caller tell a cancel apart from an empty text accepted with OK.
        ' Load sets the result to an empty string, so closing the form any other way leaves it
        ' empty.
        gloLookupResult = "{CANCEL}"
        Me.Close()
    End Sub

    Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click
        txtInsert.Text = ""
    End Sub

    Private Sub cmdDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDot.Click
        txtInsert.AppendText(".")
    End Sub

    Private Sub cmdHash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHash.Click
        txtInsert.AppendText("#")
    End Sub

    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click
        txtInsert.AppendText("0")
    End Sub

    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click
        txtInsert.AppendText("1")
    End Sub

    Private Sub cmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd2.Click
        txtInsert.AppendText("2")
    End Sub

    Private Sub cmd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd3.Click
        txtInsert.AppendText("3")
    End Sub

    Private Sub cmd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd4.Click
        txtInsert.AppendText("4")
    End Sub

    Private Sub cmd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd5.Click
        txtInsert.AppendText("5")
    End Sub

    Private Sub cmd6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd6.Click
        txtInsert.AppendText("6")
    End Sub

    Private Sub cmd7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd7.Click
        txtInsert.AppendText("7")
    End Sub

    Private Sub cmd8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd8.Click
        txtInsert.AppendText("8")
    End Sub

    Private Sub cmd9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd9.Click
        txtInsert.AppendText("9")
    End Sub

    Private Sub cmdPlus5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlus5.Click
        NumChange(5)
    End Sub

    Private Sub cmdPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlus1.Click
        NumChange(1)
    End Sub

    Private Sub cmdMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMinus1.Click
        NumChange(-1)
    End Sub

    Private Sub cmdMinus5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMinus5.Click
        NumChange(-5)
    End Sub

    ''' <summary>
    ''' Adds iChange to the first run of numeric characters, counts a minus sign just before that
    ''' run as part of the number, and rewrites only that run. Example with "-3 units" and +5: the
    ''' run starts at 2 and ends before 3, the value becomes -3 with the sign at 1, and the text
    ''' becomes "2 units". Text with no numeric character is left unchanged, and the result has no
    ''' leading zeros, so "007" plus 1 gives "8".
    ''' </summary>
    Private Sub NumChange(ByVal iChange As Short)
        Dim i, iLast, iQLast As Short
        Dim iTemp As Integer

        ' After this loop, i is the first numeric position, or one past the end if there is none.
        ' Empty text leaves i at 1.
        For i = 1 To Len(txtInsert.Text)
            If IsNumeric(Mid(txtInsert.Text, i, 1)) Then
                Exit For
            End If
        Next i

        ' Mid past the end returns an empty string, which IsNumeric rejects, so this one test
        ' covers both empty text and text without digits.
        If Not IsNumeric(Mid(txtInsert.Text, i, 1)) Then
            'no numeric part, just get outta here
            Exit Sub
        End If

        ' A single numeric character at the very end needs no scan. iQLast is set one past it so
        ' the width below still comes out right.
        If i = Len(txtInsert.Text) Then
            iTemp = CInt(Mid(txtInsert.Text, i, 1))
            iQLast = i + 1
        Else
            ' The scan stops at the first non-numeric character. If the number reaches the end of
            ' the text, iQLast ends one past the end, so iQLast - i is still the run length.
            For iQLast = i To Len(txtInsert.Text)
                If Not IsNumeric(Mid(txtInsert.Text, iQLast, 1)) Then
                    Exit For
                End If
            Next iQLast
            iTemp = CInt(Mid(txtInsert.Text, i, iQLast - i))
        End If

        'handle negative first
        If (i > 1) Then
            ' Moving i back onto the sign makes the rewrite replace the sign along with the
            ' digits, so a result of zero or more loses it.
            If Mid(txtInsert.Text, i - 1, 1) = "-" Then
                iTemp = iTemp * -1
                i = i - 1
            End If
        End If

        ' Measured before the change, so it is the width of the old number as it stood in the
        ' text, sign included. It is taken from the text positions, so leading zeros count too.
        iLast = iQLast - i
        iTemp = iTemp + iChange

        ' Text before the number is kept only when the number does not start at position 1. Mid
        ' from i + iLast keeps everything after the old number.
        If i > 1 Then
            txtInsert.Text = Strings.Left(txtInsert.Text, i - 1) & iTemp & Mid(txtInsert.Text, i + iLast)
        Else
            txtInsert.Text = iTemp & Mid(txtInsert.Text, i + iLast)
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        'copy text from txtInsert to gloLookupResult and unload
        gloLookupResult = txtInsert.Text
        Me.Close()
    End Sub

    Private Sub cmdSpace_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSpace.Click
        txtInsert.AppendText(" ")
    End Sub

    Private Sub frmNumPick_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' this is a catch-all address for input that includes
        ' more than just entering numbers

        gloLookupResult = ""

        'load units
        Using cmdTemp As New SqlClient.SqlCommand("SELECT * FROM PK_UNITS ORDER BY SORT", cnLocal)
            Try
                ' The list is cleared only after the query runs, so a failed query leaves any
                ' earlier items in place. Each row adds its Item column in SORT order.
                Using rsTemp As SqlClient.SqlDataReader = cmdTemp.ExecuteReader
                    lstUnits.Items.Clear()
                    While rsTemp.Read
                        lstUnits.Items.Add(rsTemp("Item").ToString)
                    End While
                    rsTemp.Close()
                End Using
            Catch ex As SqlClient.SqlException
                ' A database error is shown and then skipped, so the form still opens and the
                ' second query is still tried.
                MsgBox(ex.Message)
            End Try
        End Using

        'load other
        Using cmdTemp As New SqlClient.SqlCommand("SELECT * FROM PK_OTHER ORDER BY SORT", cnLocal)
            Try
                Using rsTemp As SqlClient.SqlDataReader = cmdTemp.ExecuteReader
                    lstOther.Items.Clear()
                    While rsTemp.Read
                        lstOther.Items.Add(rsTemp("Item").ToString)
                    End While
                    rsTemp.Close()
                End Using
            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
            End Try
        End Using
        ' Each load starts on the first tab with an empty entry box.
        tabNumpick.SelectedIndex = 0
        txtInsert.Text = ""
    End Sub

    ''' <summary>
    ''' Appends the picked item after a space, so digits typed first are followed by a space and
    ''' then the item.
    ''' </summary>
    Private Sub lstOther_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstOther.SelectedIndexChanged
        'copy text from lstOther to txtInsert
        txtInsert.AppendText(" " & lstOther.SelectedItems(0).ToString)
    End Sub

    ''' <summary>
    ''' Works like the other list, drawing from the units loaded in Load.
    ''' </summary>
    Private Sub lstUnits_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUnits.SelectedIndexChanged
        'copy text from lstUnits to txtInsert
        txtInsert.AppendText(" " & lstUnits.SelectedItems(0).ToString)
    End Sub

End Class
