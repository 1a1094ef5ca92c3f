' Handles the edit events of the preferences form and writes eligibility specialty settings from a
' grid back to the database. Most handlers only set the Save button's Enabled state from
' blnCanSave, so any edit makes saving possible only when that flag allows it. The statement aging
' spinners keep their day brackets in rising order and relabel the next bracket's caption.
' Changing one spinner can set a neighbour's value, which raises that neighbour's handler in turn.
' The place-of-service lookup stores the typed text on each edit, and its popup filter then uses
' that text to narrow the list.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars.Navigation

Partial Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the grid in display order and updates ANSI_CODES only for rows that have changed. A
    ''' row counts as changed if its 270 flag, its copay choice or its position differs from the
    ''' hidden "original" columns. intCount is the 1-based row position and is saved as
    ''' DISPLAY_ORDER. For example, a row moved from third place to first has original order 3 but
    ''' intCount 1, so it is rewritten. Every row it displaced is rewritten too.
    ''' </summary>
    Private Sub SaveEligibilitySpecialties()
        Dim intCount As Integer = 0
        Dim strValue As String = ""

        For Each dgDataItem As DataGridViewRow In flxEligibilitySpecialties.Rows
            intCount = intCount + 1
            ' The three tests are joined with Or, not OrElse, so all three comparisons run for
            ' every row.
            If dgDataItem.Cells(colELIOriginal270.Index).Value <> dgDataItem.Cells(colEli270.Index).Value _
                        Or dgDataItem.Cells(ColELIOriginalCoPay.Index).Value <> dgDataItem.Cells(colEliCoPay.Index).Value _
                        Or dgDataItem.Cells(colELIOriginalOrder.Index).Value <> intCount Then

                ' Targets only the EB element 3 codes of the 271 file type. The row is matched by
                ' the specialty code cell. cnLocal must already be open for ExecuteNonQuery to
                ' succeed.
                Using cmd = New SqlClient.SqlCommand("UPDATE ANSI_CODES SET DISPLAY_ORDER=@Order, EXTENDED_VALUES = @Values WHERE FILE_TYPE = '271' AND SEGMENT='EB' AND ELEMENT =3 AND VALUE=@VALUE", cnLocal)
                    cmd.Parameters.AddWithValue("@Order", intCount)
                    ' strValue is declared outside the loop, so it is reset here to keep one row's
                    ' flags from leaking into the next.
                    strValue = ""
                    ' Flags are joined as pipe-wrapped tokens. A checked 270 box with "Out of
                    ' Network Results" gives "|270||CPN|".
                    If dgDataItem.Cells(colEli270.Index).Value = True Then strValue = "|270|"
                    ' Convert.ToString turns a Nothing or DBNull cell into "", so an empty copay
                    ' cell skips the Select.
                    If Convert.ToString(dgDataItem.Cells(colEliCoPay.Index).Value) <> "" Then
                        Select Case dgDataItem.Cells(colEliCoPay.Index).Value
                            Case "In Network Results"
                                strValue = strValue & "|CPY|"
                            Case "Out of Network Results"
                                strValue = strValue & "|CPN|"
                            Case "In Network 1st, then Out of Network"
                                strValue = strValue & "|CPYN|"
                            Case "Out of Network 1st, then In Network"
                                strValue = strValue & "|CPNY|"
                                'case else leave blank
                        End Select
                    End If
                    ' If the copay text matches no case, only the 270 token is saved, or "" when
                    ' 270 is unchecked as well.
                    cmd.Parameters.AddWithValue("@Values", strValue)
                    cmd.Parameters.AddWithValue("@VALUE", dgDataItem.Cells(colEliSpcCode.Index).Value)
                    ' A failure shows its message and the loop goes on. Earlier and later rows are
                    ' still written, because no transaction wraps the updates.
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
        Next
    End Sub

    Private Sub sluDefaultProvider_EditValueChanged(sender As Object, e As EventArgs) Handles sluDefaultProvider.EditValueChanged
        ' Save is enabled only if blnCanSave is True, so users without save rights can still edit
        ' fields but cannot store them.
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' One handler serves both the report lookup and the transmit lookup of the same slot.
    ''' </summary>
    Private Sub sluDefaultReport1_EditValueChanged(sender As Object, e As EventArgs) Handles sluDefaultReport1.EditValueChanged, sluXmit1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub sluDefaultReport2_EditValueChanged(sender As Object, e As EventArgs) Handles sluDefaultReport2.EditValueChanged, sluXmit2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Also serves the statement report and statement transmit lookups.
    ''' </summary>
    Private Sub sluDefaultReport3_EditValueChanged(sender As Object, e As EventArgs) Handles sluDefaultReport3.EditValueChanged, sluXmit3.EditValueChanged, sluXmitStatement.EditValueChanged, sluDefaultStatement.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub sluDefaultSuperbill_EditValueChanged(sender As Object, e As EventArgs) Handles sluDefaultSuperbill.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub cboStatementAgingMessageOption_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatementAgingMessageOption.SelectedIndexChanged
        ' All eight message boxes are enabled first, which undoes whatever the previous selection
        ' had disabled.
        txtStatementBottomMessage1.Enabled = True
        txtStatementBottomMessage2.Enabled = True
        txtStatementBottomMessage3.Enabled = True
        txtStatementBottomMessage4.Enabled = True
        txtStatementBottomMessage5.Enabled = True
        txtStatementTopMessage1.Enabled = True
        txtStatementTopMessage2.Enabled = True
        txtStatementTopMessage3.Enabled = True

        ' Index 0, or any index above 8, leaves every box enabled. Indexes 1 to 3 disable top
        ' messages 1 to 3, and 4 to 8 disable bottom messages 1 to 5. For example, index 5
        ' disables bottom message 2.
        Select Case cboStatementAgingMessageOption.SelectedIndex
            Case 1
                txtStatementTopMessage1.Enabled = False
            Case 2
                txtStatementTopMessage2.Enabled = False
            Case 3
                txtStatementTopMessage3.Enabled = False
            Case 4
                txtStatementBottomMessage1.Enabled = False
            Case 5
                txtStatementBottomMessage2.Enabled = False
            Case 6
                txtStatementBottomMessage3.Enabled = False
            Case 7
                txtStatementBottomMessage4.Enabled = False
            Case 8
                txtStatementBottomMessage5.Enabled = False
        End Select
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboStatementColor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatementColor.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckStatementVisa_CheckedChanged(sender As Object, e As EventArgs) Handles ckStatementVisa.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckStatementMastercard_CheckedChanged(sender As Object, e As EventArgs) Handles ckStatementMastercard.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckStatementAmericanExpress_CheckedChanged(sender As Object, e As EventArgs) Handles ckStatementAmericanExpress.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckStatementDiscover_CheckedChanged(sender As Object, e As EventArgs) Handles ckStatementDiscover.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub txtStatementCCSecurityMessage_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementCCSecurityMessage.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub ckStatementPrintSummary_CheckedChanged(sender As Object, e As EventArgs) Handles ckStatementPrintSummary.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckStatementPrintAging_CheckedChanged(sender As Object, e As EventArgs) Handles ckStatementPrintAging.CheckedChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementTopMessage1_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementTopMessage1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementTopMessage2_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementTopMessage2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementTopMessage3_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementTopMessage3.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementBottomMessage1_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementBottomMessage1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementBottomMessage2_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementBottomMessage2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementBottomMessage3_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementBottomMessage3.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementBottomMessage4_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementBottomMessage4.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementBottomMessage5_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementBottomMessage5.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementAgingMessage1_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementAgingMessage1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementAgingMessage2_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementAgingMessage2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementAgingMessage3_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementAgingMessage3.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementAgingMessage4_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementAgingMessage4.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtStatementAgingMessage5_EditValueChanged(sender As Object, e As EventArgs) Handles txtStatementAgingMessage5.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub udStatementBucket1_EditValueChanged(sender As Object, e As EventArgs) Handles udStatementBracket1.EditValueChanged
        ' The next bracket's caption starts one day after this bracket's upper bound, so a value
        ' of 30 gives "Days 31 - ". Bracket 2 is pushed to bracket 1 + 2 when it is not above it.
        ' Setting its Value raises bracket 2's own handler, so the push cascades up the chain.
        lciStatementBracket2.Text = "Days " & udStatementBracket1.Value + 1 & " - "
        If udStatementBracket2.Value <= udStatementBracket1.Value Then udStatementBracket2.Value = udStatementBracket1.Value + 2
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub udStatementBucket2_EditValueChanged(sender As Object, e As EventArgs) Handles udStatementBracket2.EditValueChanged
        lciStatementBracket3.Text = "Days " & udStatementBracket2.Value + 1 & " - "
        If udStatementBracket3.Value <= udStatementBracket2.Value Then udStatementBracket3.Value = udStatementBracket2.Value + 2
        ' A bracket that is lowered drags the one below it down. If bracket 2 is set to 30 while
        ' bracket 1 is 30, bracket 1 becomes 28. Its handler then relabels bracket 2 as "Days 29 -
        ' ".
        If udStatementBracket2.Value <= udStatementBracket1.Value Then udStatementBracket1.Value = udStatementBracket2.Value - 2
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub udStatementBucket3_EditValueChanged(sender As Object, e As EventArgs) Handles udStatementBracket3.EditValueChanged
        ' Same rule as bracket 2, one step higher: fix the caption of bracket 4, push bracket 4 up
        ' and pull bracket 2 down as needed.
        lciStatementBracket4.Text = "Days " & udStatementBracket3.Value + 1 & " - "
        If udStatementBracket4.Value <= udStatementBracket3.Value Then udStatementBracket4.Value = udStatementBracket3.Value + 2
        If udStatementBracket3.Value <= udStatementBracket2.Value Then udStatementBracket2.Value = udStatementBracket3.Value - 2
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub udStatementBucket4_EditValueChanged(sender As Object, e As EventArgs) Handles udStatementBracket4.EditValueChanged
        ' The last bracket has nothing above it, so it only sets the overflow caption and pulls
        ' bracket 3 down. A value of 90 gives "Over 91 Days ".
        lblStatementBucket5.Text = "Over " & udStatementBracket4.Value + 1 & " Days "
        If udStatementBracket4.Value <= udStatementBracket3.Value Then udStatementBracket3.Value = udStatementBracket4.Value - 2
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboStatementAging_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatementAging.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lcgPreferences_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgPreferences.CustomButtonClick
        ' Header buttons are matched by position: the first expands every group and the second
        ' collapses them.
        If e.Button Is DirectCast(sender, LayoutControlGroup).CustomHeaderButtons(0) Then
            ExpandAll(True, Nothing)
        ElseIf e.Button Is DirectCast(sender, LayoutControlGroup).CustomHeaderButtons(1) Then
            ExpandAll(False, Nothing)
        End If
    End Sub

    Private Sub lupPOS_EditValueChanged(sender As Object, e As EventArgs) Handles lupPOS.EditValueChanged
        ' Keeps the text as typed, because PopupFilter reads it later when the popup opens.
        _currentSearchText = lupPOS.Text
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupPOS_PopupFilter(sender As Object, e As DevExpress.XtraEditors.Controls.PopupFilterEventArgs) Handles lupPOS.PopupFilter
        ' With no typed text the criteria are left untouched, and the popup shows the whole list.
        If String.IsNullOrEmpty(_currentSearchText) Then Exit Sub
        ' Single quotes are doubled so the text stays inside the criteria string literal; O'Neil
        ' becomes O''Neil. A row is shown if its QCODE or DESCRIPTION contains the text.
        Dim safeSearch = _currentSearchText.Replace("'", "''")
        e.Criteria = CriteriaOperator.Parse($"Contains([QCODE], '{safeSearch}') OR Contains([DESCRIPTION], '{safeSearch}')")
    End Sub

    Private Sub lupPOS_KeyDown(sender As Object, e As KeyEventArgs) Handles lupPOS.KeyDown
        Select Case e.KeyCode
            ' F3 opens the list. Insert opens the POS picklist editor as an MDI child of frmMain2
            ' so a new code can be added, and the Ctrl+E case below does the same.
            Case Keys.F3
                lupPOS.ShowPopup()
            Case Keys.Insert
                Dim frmAdd As New frmPicklists("POS", Me, -1)
                frmAdd.MdiParent = frmMain2
                frmAdd.Show()
            Case Keys.E And e.Control
                Dim frmAdd As New frmPicklists("POS", Me, -1)
                frmAdd.MdiParent = frmMain2
                frmAdd.Show()
        End Select
    End Sub

End Class
