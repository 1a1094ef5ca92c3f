' Loads the eligibility-specialty grid and the AutoChart grid of the preferences form, and writes
' the form's settings back to the database. The AutoChart formula is a list of pipe-delimited
' rows, each ended by CR/LF: AutoChartToGrid parses it into flxAutoChart and
' GridToAutoChartFormula rebuilds it from the grid, so both must keep that format. Edits to the
' connection lookups and some other fields enable cmdSave; Escape closes the form, and F2 saves
' while save is enabled. SaveFields replaces the PREFERENCES contents in one transaction on the
' shared cnLocal connection, then calls SaveEligibilitySpecialties only if that succeeded.
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler.Outlook.Interop
Imports Phoenix.DataSetPhoenixTableAdapters

Partial Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills flxEligibilitySpecialties with one row per 271 EB element-3 code from ANSI_CODES, in
    ''' DISPLAY_ORDER order, decoding the flags packed into EXTENDED_VALUES into a checkbox and a
    ''' copay text.
    ''' </summary>
    Private Sub LoadEligibilityGrids()
        ' First Grid  -   Specialty Code
        flxEligibilitySpecialties.Rows.Clear()
        Dim dr As DataGridViewRow
        ' Runs on cnLocal, which must already be open; the reader is disposed by the inner Using
        ' even when a row fails partway.
        Using comm As New SqlCommand("SELECT * FROM ANSI_CODES WHERE FILE_TYPE = '271' AND SEGMENT='EB' AND ELEMENT =3 ORDER BY DISPLAY_ORDER", cnLocal)
            Try
                Using reader As SqlDataReader = comm.ExecuteReader()
                    While reader.Read
                        dr = New DataGridViewRow
                        dr.CreateCells(flxEligibilitySpecialties)
                        dr.Cells(colEliSpcCode.Index).Value = reader("VALUE").ToString
                        dr.Cells(colEliSpecSpecialty.Index).Value = reader("DEFINITION").ToString
                        dr.Cells(colEliSpecOrder.Index).Value = reader("DISPLAY_ORDER")
                        ' Each editable value is also copied into an "original" column, so the
                        ' grid keeps the values as loaded next to the values the user changes.
                        dr.Cells(colELIOriginalOrder.Index).Value = reader("DISPLAY_ORDER")
                        ' Tokens are matched with their surrounding pipes, so "|270|" matches in
                        ' "|270|CPY|" but not in "|2701|"; a null EXTENDED_VALUES becomes an empty
                        ' string through Convert.ToString and leaves the box unchecked.
                        If Convert.ToString(reader("EXTENDED_VALUES")).Contains("|270|") Then
                            dr.Cells(colEli270.Index).Value = True
                            dr.Cells(colELIOriginal270.Index).Value = True
                        Else
                            dr.Cells(colEli270.Index).Value = False
                            dr.Cells(colELIOriginal270.Index).Value = False
                        End If
                        ' The first matching token wins, so a value holding both "|CPYN|" and
                        ' "|CPY|" shows the in-network-first text. The pipes keep "|CPN|" from
                        ' matching inside "|CPNY|". When no copay token is present, both copay
                        ' cells are left unset.
                        If Convert.ToString(reader("EXTENDED_VALUES")).Contains("|CPYN|") Then
                            dr.Cells(colEliCoPay.Index).Value = "In Network 1st, then Out of Network"
                            dr.Cells(ColELIOriginalCoPay.Index).Value = "In Network 1st, then Out of Network"
                        ElseIf Convert.ToString(reader("EXTENDED_VALUES")).Contains("|CPNY|") Then
                            dr.Cells(colEliCoPay.Index).Value = "Out of Network 1st, then In Network"
                            dr.Cells(ColELIOriginalCoPay.Index).Value = "Out of Network 1st, then In Network"
                        ElseIf Convert.ToString(reader("EXTENDED_VALUES")).Contains("|CPN|") Then
                            dr.Cells(colEliCoPay.Index).Value = "Out of Network Results"
                            dr.Cells(ColELIOriginalCoPay.Index).Value = "Out of Network Results"
                        ElseIf Convert.ToString(reader("EXTENDED_VALUES")).Contains("|CPY|") Then
                            dr.Cells(colEliCoPay.Index).Value = "In Network Results"
                            dr.Cells(ColELIOriginalCoPay.Index).Value = "In Network Results"
                        End If
                        ' The row is added only after all its cells are filled, so a row that
                        ' throws midway is never added, but rows added before the failure stay in
                        ' the grid.
                        flxEligibilitySpecialties.Rows.AddRange(New DataGridViewRow() {dr})
                    End While
                End Using
            Catch ex As Exception
                ' Any database or conversion error ends the load with a message box; it is not
                ' rethrown.
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

#Region "AutoChart Values"

    ''' <summary>
    ''' Parses a stored AutoChart formula into flxAutoChart rows of FirstLast, Number and Field. An
    ''' empty formula seeds two default rows instead.
    ''' </summary>
    Private Sub AutoChartToGrid(ByVal sFormula As String)
        ' Controls the loading of the AutoChart Grid
        Dim dr As DataGridViewRow
        ' The example-chart text is not set in this branch, and SaveFields refuses to save while
        ' that text is empty.
        If sFormula = "" Then
            ' Default content if not assigned
            dr = New DataGridViewRow
            dr.CreateCells(flxAutoChart)
            dr.Cells(colACBFirstLast.Index).Value = "First"
            dr.Cells(colACBNumber.Index).Value = "5"
            dr.Cells(colACBField.Index).Value = "Last Name"
            flxAutoChart.Rows.AddRange(New DataGridViewRow() {dr})
            dr = New DataGridViewRow
            dr.CreateCells(flxAutoChart)
            dr.Cells(colACBFirstLast.Index).Value = "4 digits in this Combo +"
            dr.Cells(colACBNumber.Index).Value = "1"
            dr.Cells(colACBField.Index).Value = ""
            flxAutoChart.Rows.AddRange(New DataGridViewRow() {dr})
        Else
            ' The formula is split only on CR. For "First|5|Last Name" + CRLF + "4 digits in this
            ' Combo +|1|" + CRLF, the pieces are "First|5|Last Name", LF + "4 digits in this Combo
            ' +|1|", and a lone LF.
            Dim s As String() = sFormula.Split(Chr(13))
            Dim d As String()
            ' Stopping at UBound - 1 drops the last piece, which is the leftover after the final
            ' CR/LF that GridToAutoChartFormula always appends; with the three pieces above,
            ' indexes 0 and 1 become rows.
            For i = 0 To UBound(s) - 1
                ' Removing LF strips the line-feed half of each CR/LF. Every piece must hold at
                ' least two pipes, or d(1) or d(2) throws IndexOutOfRange.
                d = s(i).Replace(Chr(10), "").Split("|"c)
                dr = New DataGridViewRow
                dr.CreateCells(flxAutoChart)
                dr.Cells(colACBFirstLast.Index).Value = d(0).ToString
                dr.Cells(colACBNumber.Index).Value = d(1).ToString
                dr.Cells(colACBField.Index).Value = d(2).ToString
                flxAutoChart.Rows.AddRange(New DataGridViewRow() {dr})
            Next
            ' The example chart is built from fixed sample patient values once the parsed rows are
            ' in the grid, so it shows what the loaded formula produces.
            txtACBExampleChart.Text = AutoChartExample("John", "Smith", "08091956", "123 Main St Apt 789")
        End If
    End Sub

    ''' <summary>
    ''' Builds the formula that AutoChartToGrid reads back, by assigning to the function name as it
    ''' walks the rows; an empty grid yields "".
    ''' </summary>
    Private Function GridToAutoChartFormula() As String
        ' Controls the saving of the AutoChart Grid to the Preferences Table
        GridToAutoChartFormula = ""
        For Each r As DataGridViewRow In flxAutoChart.Rows
            ' Skips the grid's blank new-row placeholder, so it never becomes an empty "||" entry.
            ' Also skips an all-empty row: Mono's grid turns the placeholder into a real row when rows are added.
            If Not (r.IsNewRow) AndAlso Convert.ToString(r.Cells(colACBFirstLast.Index).Value) & Convert.ToString(r.Cells(colACBNumber.Index).Value) & Convert.ToString(r.Cells(colACBField.Index).Value) <> "" Then
                ' Each kept row becomes "FirstLast|Number|Field" plus CR/LF. The default rows give
                ' "First|5|Last Name" CRLF "4 digits in this Combo +|1|" CRLF, with the empty
                ' Field left as nothing after the last pipe.
                GridToAutoChartFormula += Convert.ToString(r.Cells(colACBFirstLast.Index).Value) + "|" + Convert.ToString(r.Cells(colACBNumber.Index).Value) + "|" + Convert.ToString(r.Cells(colACBField.Index).Value) + vbCrLf
            End If
        Next
    End Function

#End Region

#Region "Events"

    ''' <summary>
    ''' Closes without saving; anything not written by SaveFields is dropped.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' These change handlers only enable Save, and that enabled state is what lets F2 reach
    ''' cmdSave_Click.
    ''' </summary>
    Private Sub txtHighestChart_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = True
    End Sub

    Private Sub udAutoChartLetters_EditValueChanged(sender As Object, e As EventArgs)
        cmdSave.Enabled = True
    End Sub

#Region "811 Area"
    Private Sub lupClaimConnection_EditValueChanged(sender As Object, e As EventArgs) Handles lupClaimConnection.EditValueChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub lupEligConnection_EditValueChanged(sender As Object, e As EventArgs) Handles lupEligConnection.EditValueChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub lupRTEligConnection_EditValueChanged(sender As Object, e As EventArgs) Handles lupRTEligConnection.EditValueChanged
        cmdSave.Enabled = True
    End Sub

    Private Sub lupStatementConnection_EditValueChanged(sender As Object, e As EventArgs) Handles lupStatementConnection.EditValueChanged
        cmdSave.Enabled = True
    End Sub
#End Region

    ''' <summary>
    ''' Escape and F2 reuse the button handlers, so the keyboard path runs the same close and save
    ''' logic as the buttons.
    ''' </summary>
    Private Sub frmPreferences_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                cmdCancel_Click(sender, e)
            Case Keys.F2
                ' F2 is ignored while Save is disabled, so it cannot write settings when no change
                ' has enabled the button.
                If cmdSave.Enabled = True Then
                    cmdSave_Click(sender, e)
                End If
        End Select
    End Sub
#End Region

#Region "Save"

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Saves in the preferences tables as well as the default forms
        SaveFields()
    End Sub

    ''' <summary>
    ''' Writes every preference shown on the form as one new row of PREFERENCES, then saves the
    ''' eligibility specialties. It stops with a message when the AutoChart example is empty.
    ''' </summary>
    Private Sub SaveFields()
        ' This section will have to have every single form in it.  If a new form is created and is placed in a specialty, it has to have a slot in the preferences table
        ' Use TEXT fields to reduce clutter... 
        ' - Default_Initial_Format
        ' - Default_Daily_Format
        ' - Default_Progress_Format
        ' - Default_Annual_Format
        ' - Default_Discharge_Format
        '' Default Provider 
        '' POS
        '' Preset Data Entry Values
        '' AutoChart
        '' HighestChart
        '' Exercise Document
        '' Show Medications
        '' Show Past Medical History

        If txtACBExampleChart.Text = "" Then
            ' Do not save
            MsgBox("The Auto Chart is missing enough information to automatically create new patient charts. Please fix this before saving your preferences.")
        Else
            ' The table is emptied and refilled in the same command, so PREFERENCES holds just the
            ' single row written here once the command commits.
            Dim strSQL As String = "DELETE FROM PREFERENCES;" & vbCrLf
            ' Columns and @-placeholders pair up by position in the two lists, and each
            ' placeholder needs a matching AddWithValue below. A new preference needs all three
            ' added in the same order.
            strSQL += "INSERT INTO [PREFERENCES] ([DEFAULT_INITIAL_FORMAT],[DEFAULT_DAILY_FORMAT],[DEFAULT_PROGRESS_FORMAT],[DEFAULT_ANNUAL_FORMAT], "
            ' Forms
            strSQL += "[DEFAULT_DISCHARGE_FORMAT], [DEFAULT_PROVIDER],[DEFAULT_POS], [EXERCISE_DOCUMENT], [SHOW_MEDS], [SHOW_PMHX], [REMOVE_EMPTY], [COPY_GOALS], "
            ' Data Entry
            strSQL += "[NO_HIGHLIGHT],[AUTO_CHART],[HIGHEST_CHART],[CLAIM_EDI],[BATCH_EDI],[RT_EDI],[STATEMENT_EDI],[CLAIM_FORM1], [CLAIM_FORM2], [CLAIM_FORM3], "
            strSQL += "[XMIT_FORM1], [XMIT_FORM2], [XMIT_FORM3], [XMIT_STATEMENT], [STATEMENT_FORM], [SUPERBILL], "
            ' Statement - Formatting - Credit Card
            strSQL += "[STATEMENT_COLOR],[STATEMENT_CC],[STATEMENT_SEC_MESSAGE],[STATEMENT_TOP_MESSAGE_1],[STATEMENT_TOP_MESSAGE_2],[STATEMENT_TOP_MESSAGE_3], "
            strSQL += "[STATEMENT_BOTTOM_MESSAGE_1],[STATEMENT_BOTTOM_MESSAGE_2],[STATEMENT_BOTTOM_MESSAGE_3],[STATEMENT_BOTTOM_MESSAGE_4],[STATEMENT_BOTTOM_MESSAGE_5], "
            ' Statement - Formatting - Aging
            strSQL += "[STATEMENT_AGING_MESSAGE_OPTION],[STATEMENT_AGING_MESSAGE1],[STATEMENT_AGING_MESSAGE_2],[STATEMENT_AGING_MESSAGE_3],[STATEMENT_AGING_MESSAGE_4], "
            strSQL += "[STATEMENT_AGING_MESSAGE_5],[STATEMENT_PRINT_AGING],[STATEMENT_PRINT_SUMMARY],[STATEMENT_AGE_BY], [STATEMENT_BRACKET_1],[STATEMENT_BRACKET_2],[STATEMENT_BRACKET_3],[STATEMENT_BRACKET_4])"
            strSQL += " VALUES "
            strSQL += "(@DEFAULT_INITIAL_FORMAT,@DEFAULT_DAILY_FORMAT,@DEFAULT_PROGRESS_FORMAT, @DEFAULT_ANNUAL_FORMAT,@DEFAULT_DISCHARGE_FORMAT, @DEFAULT_PROVIDER, @DEFAULT_POS, "
            strSQL += "@EXERCISE_DOCUMENT, @SHOW_MEDS, @SHOW_PMHX, @REMOVE_EMPTY, @COPY_GOALS, @NO_HIGHLIGHT,@AUTO_CHART,@HIGHEST_CHART,@CLAIM_EDI,@BATCH_EDI,"
            strSQL += "@RT_EDI,@STATEMENT_EDI,@CLAIM_FORM1, @CLAIM_FORM2, @CLAIM_FORM3, @XMIT_FORM1, @XMIT_FORM2, @XMIT_FORM3, @XMIT_STATEMENT, @STATEMENT_FORM, @SUPERBILL, "
            strSQL += "@STATEMENT_COLOR,@STATEMENT_CC,@STATEMENT_SEC_MESSAGE,@STATEMENT_TOP_MESSAGE_1,@STATEMENT_TOP_MESSAGE_2,@STATEMENT_TOP_MESSAGE_3, "
            strSQL += "@STATEMENT_BOTTOM_MESSAGE_1,@STATEMENT_BOTTOM_MESSAGE_2,@STATEMENT_BOTTOM_MESSAGE_3,@STATEMENT_BOTTOM_MESSAGE_4,@STATEMENT_BOTTOM_MESSAGE_5, "
            strSQL += "@STATEMENT_AGING_MESSAGE_OPTION,@STATEMENT_AGING_MESSAGE1,@STATEMENT_AGING_MESSAGE_2,@STATEMENT_AGING_MESSAGE_3,@STATEMENT_AGING_MESSAGE_4, "
            strSQL += "@STATEMENT_AGING_MESSAGE_5,@STATEMENT_PRINT_AGING,@STATEMENT_PRINT_SUMMARY, @STATEMENT_AGE_BY, @STATEMENT_BRACKET_1,@STATEMENT_BRACKET_2,@STATEMENT_BRACKET_3,@STATEMENT_BRACKET_4)"
            ' AddWithValue infers each parameter's SQL type from the .NET value passed, so a
            ' control that returns a string where the column is numeric relies on the server's
            ' conversion.
            Using comm As New SqlCommand(strSQL, cnLocal)
                ' Report formats are saved as the combo text, not as an index or id.
                comm.Parameters.AddWithValue("@DEFAULT_INITIAL_FORMAT", cboInitialReport.Text)
                comm.Parameters.AddWithValue("@DEFAULT_DAILY_FORMAT", cboDailyReport.Text)
                comm.Parameters.AddWithValue("@DEFAULT_PROGRESS_FORMAT", cboProgessReport.Text)
                comm.Parameters.AddWithValue("@DEFAULT_ANNUAL_FORMAT", cboAnnualReport.Text)
                comm.Parameters.AddWithValue("@DEFAULT_DISCHARGE_FORMAT", cboDischargeReport.Text)
                ' EditValue goes into the parameter as it is. A lookup left as Nothing is saved as
                ' a database null.
                comm.Parameters.AddWithValue("@DEFAULT_PROVIDER", If(sluDefaultProvider.EditValue, DBNull.Value))
                comm.Parameters.AddWithValue("@DEFAULT_POS", If(lupPOS.EditValue, DBNull.Value))
                comm.Parameters.AddWithValue("@EXERCISE_DOCUMENT", cboExercisePrintout.Text)
                ' Checkboxes are stored as 1/0 integers here, while the statement print flags
                ' further down use "Y"/"N".
                If ckShowMedList.Checked = True Then
                    comm.Parameters.AddWithValue("@SHOW_MEDS", 1)
                Else
                    comm.Parameters.AddWithValue("@SHOW_MEDS", 0)
                End If
                If ckShowPMHx.Checked = True Then
                    comm.Parameters.AddWithValue("@SHOW_PMHX", 1)
                Else
                    comm.Parameters.AddWithValue("@SHOW_PMHX", 0)
                End If
                ' NOT USED FOR EXERCISE CHART APP
                comm.Parameters.AddWithValue("@REMOVE_EMPTY", cboDataNoValue.SelectedIndex)
                ' NOT USED FOR Progress notes between charts
                '0 - none 1 - shortterm, 2 - longterm, 3 - both shortterm + longterm
                If ckLongTermGoals.Checked And ckShortTermGoals.Checked Then
                    ' Goal copying is one code built from two checkboxes: both checked gives 3,
                    ' long-term only 2, short-term only 1, and neither 0.
                    comm.Parameters.AddWithValue("@COPY_GOALS", 3)
                ElseIf ckLongTermGoals.Checked Then
                    comm.Parameters.AddWithValue("@COPY_GOALS", 2)
                ElseIf ckShortTermGoals.Checked Then
                    comm.Parameters.AddWithValue("@COPY_GOALS", 1)
                Else
                    comm.Parameters.AddWithValue("@COPY_GOALS", 0)
                End If
                'INUSE
                If ckNoHighlight.Checked = True Then
                    comm.Parameters.AddWithValue("@NO_HIGHLIGHT", 1)
                Else
                    comm.Parameters.AddWithValue("@NO_HIGHLIGHT", 0)
                End If
                comm.Parameters.AddWithValue("@AUTO_CHART", GridToAutoChartFormula())
                comm.Parameters.AddWithValue("@HIGHEST_CHART", txtHighestChart.Text)
                ' IsNumeric is false for Nothing and for empty text, so an unselected lookup is
                ' stored as -1 rather than null; the same rule holds for each EDI connection and
                ' form id below.
                If IsNumeric(lupClaimConnection.EditValue) Then
                    comm.Parameters.AddWithValue("@CLAIM_EDI", lupClaimConnection.EditValue)
                Else
                    comm.Parameters.AddWithValue("@CLAIM_EDI", -1)
                End If
                If IsNumeric(lupEligConnection.EditValue) Then
                    comm.Parameters.AddWithValue("@BATCH_EDI", lupEligConnection.EditValue)
                Else
                    comm.Parameters.AddWithValue("@BATCH_EDI", -1)
                End If
                If IsNumeric(lupRTEligConnection.EditValue) Then
                    comm.Parameters.AddWithValue("@RT_EDI", lupRTEligConnection.EditValue)
                Else
                    comm.Parameters.AddWithValue("@RT_EDI", -1)
                End If
                If IsNumeric(lupStatementConnection.EditValue) Then
                    comm.Parameters.AddWithValue("@STATEMENT_EDI", lupStatementConnection.EditValue)
                Else
                    comm.Parameters.AddWithValue("@STATEMENT_EDI", -1)
                End If
                If IsNumeric(sluDefaultReport1.EditValue) Then
                    comm.Parameters.AddWithValue("@CLAIM_FORM1", sluDefaultReport1.EditValue)
                Else
                    comm.Parameters.AddWithValue("@CLAIM_FORM1", -1)
                End If
                If IsNumeric(sluDefaultReport2.EditValue) Then
                    comm.Parameters.AddWithValue("@CLAIM_FORM2", sluDefaultReport2.EditValue)
                Else
                    comm.Parameters.AddWithValue("@CLAIM_FORM2", -1)
                End If
                If IsNumeric(sluDefaultReport3.EditValue) Then
                    comm.Parameters.AddWithValue("@CLAIM_FORM3", sluDefaultReport3.EditValue)
                Else
                    comm.Parameters.AddWithValue("@CLAIM_FORM3", -1)
                End If
                If IsNumeric(sluXmit1.EditValue) Then
                    comm.Parameters.AddWithValue("@XMIT_FORM1", sluXmit1.EditValue)
                Else
                    comm.Parameters.AddWithValue("@XMIT_FORM1", -1)
                End If
                If IsNumeric(sluXmit2.EditValue) Then
                    comm.Parameters.AddWithValue("@XMIT_FORM2", sluXmit2.EditValue)
                Else
                    comm.Parameters.AddWithValue("@XMIT_FORM2", -1)
                End If
                If IsNumeric(sluXmit3.EditValue) Then
                    comm.Parameters.AddWithValue("@XMIT_FORM3", sluXmit3.EditValue)
                Else
                    comm.Parameters.AddWithValue("@XMIT_FORM3", -1)
                End If
                If IsNumeric(sluXmitStatement.EditValue) Then
                    comm.Parameters.AddWithValue("@XMIT_STATEMENT", sluXmitStatement.EditValue)
                Else
                    comm.Parameters.AddWithValue("@XMIT_STATEMENT", -1)
                End If
                If IsNumeric(sluDefaultStatement.EditValue) Then
                    comm.Parameters.AddWithValue("@STATEMENT_FORM", sluDefaultStatement.EditValue)
                Else
                    comm.Parameters.AddWithValue("@STATEMENT_FORM", -1)
                End If
                If IsNumeric(sluDefaultSuperbill.EditValue) Then
                    comm.Parameters.AddWithValue("@SUPERBILL", sluDefaultSuperbill.EditValue)
                Else
                    comm.Parameters.AddWithValue("@SUPERBILL", -1)
                End If
                ' Color and the message texts pass EditValue directly, so an empty editor's value
                ' goes in as it is, with no -1 or DBNull substitution.
                comm.Parameters.AddWithValue("@STATEMENT_COLOR", cboStatementColor.EditValue)
                ' Accepted cards are packed into a bit mask: Visa 1, Mastercard 2, Discover 4,
                ' American Express 8. Visa plus Discover gives 5, and all four give 15.
                Dim inCC = 0
                If ckStatementVisa.Checked = True Then
                    inCC += 1
                End If
                If ckStatementMastercard.Checked = True Then
                    inCC += 2
                End If
                If ckStatementDiscover.Checked = True Then
                    inCC += 4
                End If
                If ckStatementAmericanExpress.Checked = True Then
                    inCC += 8
                End If
                comm.Parameters.AddWithValue("@STATEMENT_CC", inCC)
                comm.Parameters.AddWithValue("@STATEMENT_SEC_MESSAGE", txtStatementCCSecurityMessage.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_TOP_MESSAGE_1", txtStatementTopMessage1.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_TOP_MESSAGE_2", txtStatementTopMessage2.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_TOP_MESSAGE_3", txtStatementTopMessage3.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_BOTTOM_MESSAGE_1", txtStatementBottomMessage1.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_BOTTOM_MESSAGE_2", txtStatementBottomMessage2.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_BOTTOM_MESSAGE_3", txtStatementBottomMessage3.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_BOTTOM_MESSAGE_4", txtStatementBottomMessage4.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_BOTTOM_MESSAGE_5", txtStatementBottomMessage5.EditValue)
                ' SelectedIndex is -1 when no option is chosen, and that -1 is saved as it is.
                comm.Parameters.AddWithValue("@STATEMENT_AGING_MESSAGE_OPTION", cboStatementAgingMessageOption.SelectedIndex)
                comm.Parameters.AddWithValue("@STATEMENT_AGING_MESSAGE1", txtStatementAgingMessage1.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_AGING_MESSAGE_2", txtStatementAgingMessage2.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_AGING_MESSAGE_3", txtStatementAgingMessage3.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_AGING_MESSAGE_4", txtStatementAgingMessage4.EditValue)
                comm.Parameters.AddWithValue("@STATEMENT_AGING_MESSAGE_5", txtStatementAgingMessage5.EditValue)
                If ckStatementPrintAging.Checked = True Then
                    comm.Parameters.AddWithValue("@STATEMENT_PRINT_AGING", "Y")
                Else
                    comm.Parameters.AddWithValue("@STATEMENT_PRINT_AGING", "N")
                End If
                If ckStatementPrintSummary.Checked = True Then
                    comm.Parameters.AddWithValue("@STATEMENT_PRINT_SUMMARY", "Y")
                Else
                    comm.Parameters.AddWithValue("@STATEMENT_PRINT_SUMMARY", "N")
                End If
                comm.Parameters.AddWithValue("@STATEMENT_AGE_BY", cboStatementAging.SelectedIndex)
                ' The four aging brackets are the spin editors' numeric values, saved without any
                ' check on their order.
                comm.Parameters.AddWithValue("@STATEMENT_BRACKET_1", udStatementBracket1.Value)
                comm.Parameters.AddWithValue("@STATEMENT_BRACKET_2", udStatementBracket2.Value)
                comm.Parameters.AddWithValue("@STATEMENT_BRACKET_3", udStatementBracket3.Value)
                comm.Parameters.AddWithValue("@STATEMENT_BRACKET_4", udStatementBracket4.Value)
                Try
                    ' The DELETE and INSERT run under one transaction on cnLocal, so a failed
                    ' INSERT cannot leave PREFERENCES empty once the rollback runs.
                    comm.Transaction = cnLocal.BeginTransaction()
                    comm.ExecuteNonQuery()
                    comm.Transaction.Commit()
                Catch ex As Exception
                    ' Transaction is Nothing when BeginTransaction itself threw, and its
                    ' Connection is Nothing once it has already completed. Rollback is called only
                    ' when a live transaction remains.
                    If comm.Transaction IsNot Nothing AndAlso comm.Transaction.Connection IsNot Nothing Then
                        comm.Transaction.Rollback()
                    End If
                    MsgBox(ex.Message)
                    ' Returning here skips the eligibility save and leaves Save enabled, so the
                    ' user can correct the input and try again.
                    Return
                End Try
            End Using
            ' This runs only when the preferences insert succeeded.
            SaveEligibilitySpecialties()
            ' Save is disabled again after a save whose preferences insert succeeded.
            cmdSave.Enabled = False
        End If

    End Sub

#End Region

End Class
