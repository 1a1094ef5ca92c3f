' Shows a grid of backup log runs, filtered by an error-status choice and one of three date
' options, and opens a detail viewer for a chosen run. The date text boxes can be filled by typing
' or from one shared calendar panel. The panel is shown by moving it onto the form and hidden by
' moving it far off to the left. The Highlight back colour of a picker button records which text
' box the calendar is filling. Every filter change funnels into QueryBackupLogs, which rebuilds
' the grid from scratch.
Imports System.Data.SqlClient

Public Class frmBackupHistory

    ''' <summary>
    ''' Set only while Load assigns the backup-type combo, so that assignment does not fire a query
    ''' before the date controls hold values.
    ''' </summary>
    Dim blnLoading As Boolean

#Region " Private Methods/ Subs "

    Private Sub cmdPickDate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPickDate1.Click

        ' Only one picker can be active, so the other one is reset first; a second click on the
        ' same picker closes the panel.
        cmdPickDate2.BackColor = System.Drawing.SystemColors.Control
        If cmdPickDate1.BackColor = System.Drawing.SystemColors.Control Then
            If IsDate(txtDate1.Text) Then
                ' The text is copied into the calendar only when it lies within the calendar's
                ' MinDate..MaxDate, since SelectionStart would not accept a date outside that
                ' range.
                If CDate(txtDate1.Text) >= cal.MinDate AndAlso CDate(txtDate1.Text) <= cal.MaxDate Then
                    cal.SelectionStart = CDate(txtDate1.Text)
                End If
            End If

            cmdPickDate1.BackColor = System.Drawing.SystemColors.Highlight
            ' 152 puts the panel beside the first date box; -1333 elsewhere parks it off screen.
            pnlCalendar.Left = 152
            cal.Focus()
        Else
            cmdPickDate1.BackColor = System.Drawing.SystemColors.Control
            pnlCalendar.Left = -1333
        End If

    End Sub

    Private Sub cal_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles cal.DateSelected

        ' The highlighted picker decides which box gets the date; writing the text fires that
        ' box's TextChanged handler, which runs the query.
        If cmdPickDate1.BackColor = System.Drawing.SystemColors.Highlight Then
            txtDate1.Text = Format(cal.SelectionStart, "MM/dd/yyyy")
            txtDate1.SelectAll()
            ' Moving focus to the text box makes the calendar lose focus, so cal_LostFocus hides
            ' the panel.
            txtDate1.Focus()
        ElseIf cmdPickDate2.BackColor = System.Drawing.SystemColors.Highlight Then
            txtDate2.Text = Format(cal.SelectionStart, "MM/dd/yyyy")
            txtDate2.SelectAll()
            txtDate2.Focus()
        End If

    End Sub

    Private Sub cal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cal.LostFocus

        ' A mouse press on a picker button leaves the open/close decision to its Click handler.
        If Control.MouseButtons = System.Windows.Forms.MouseButtons.Left AndAlso _
           (cmdPickDate1.Owner.RectangleToScreen(cmdPickDate1.Bounds).Contains(Control.MousePosition) OrElse _
            cmdPickDate2.Owner.RectangleToScreen(cmdPickDate2.Bounds).Contains(Control.MousePosition)) Then
            Exit Sub
        End If

        ' Any other loss of focus closes the panel and clears both pickers' active state.
        cmdPickDate1.BackColor = System.Drawing.SystemColors.Control
        cmdPickDate2.BackColor = System.Drawing.SystemColors.Control
        pnlCalendar.Left = -1333

    End Sub

    Private Sub cmdPickDate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPickDate2.Click

        cmdPickDate1.BackColor = System.Drawing.SystemColors.Control
        If cmdPickDate2.BackColor = System.Drawing.SystemColors.Control Then
            If IsDate(txtDate2.Text) Then
                If CDate(txtDate2.Text) >= cal.MinDate AndAlso CDate(txtDate2.Text) <= cal.MaxDate Then
                    cal.SelectionStart = CDate(txtDate2.Text)
                End If
            End If

            cmdPickDate2.BackColor = System.Drawing.SystemColors.Highlight
            ' 272 places the panel beside the second date box.
            pnlCalendar.Left = 272
            cal.Focus()
        Else
            cmdPickDate2.BackColor = System.Drawing.SystemColors.Control
            pnlCalendar.Left = -1333
        End If

    End Sub

    Private Sub txtDate1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDate1.TextChanged

        If IsDate(txtDate1.Text) Then
            ' Both bounds are checked against the calendar's range. Options 0 and 1 need only the
            ' first date, while the range option (2) also waits for a valid second date.
            If CDate(txtDate1.Text) >= cal.MinDate And CDate(txtDate1.Text) <= cal.MaxDate Then
                If cboDateOptions.SelectedIndex = 0 Or cboDateOptions.SelectedIndex = 1 Then
                    QueryBackupLogs()
                ElseIf cboDateOptions.SelectedIndex = 2 Then
                    If IsDate(txtDate2.Text) Then
                        If CDate(txtDate2.Text) >= cal.MinDate And CDate(txtDate2.Text) <= cal.MaxDate Then
                            QueryBackupLogs()
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub txtDate2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDate2.TextChanged

        If IsDate(txtDate2.Text) Then
            If CDate(txtDate2.Text) >= cal.MinDate And CDate(txtDate2.Text) <= cal.MaxDate Then
                ' A second date matters only for the range option; otherwise edits to this box
                ' trigger nothing.
                If cboDateOptions.SelectedIndex = 2 Then
                    If IsDate(txtDate1.Text) Then
                        If CDate(txtDate1.Text) >= cal.MinDate And CDate(txtDate1.Text) <= cal.MaxDate Then
                            QueryBackupLogs()
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub cboTypesOfBackups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTypesOfBackups.SelectedIndexChanged

        ' Skipped during Load; after that, every change of backup type re-runs the query.
        If Not blnLoading Then QueryBackupLogs()

    End Sub

    Private Sub QueryBackupLogs()

        Dim sSql As String
        Dim sAddtlSQL As String
        Dim objRow As DataGridViewRow
        Dim objException As Exception

        sSql = "SELECT Backup_Logs.*, Backup_Jobs.Description, Backup_Jobs.BackupType" & _
               " FROM Backup_Logs" & _
               " LEFT OUTER JOIN Backup_Jobs ON Backup_Logs.Backup_UID = Backup_Jobs.UID"

        ' Each condition below starts with " AND". Substring(4) later strips the first one. For
        ' example, type 1 with option 0 gives " AND Error_Log<>'' AND Backup_Run_Date>=@Date1",
        ' which becomes " Error_Log<>'' AND Backup_Run_Date>=@Date1".
        sAddtlSQL = ""

        Using cmdTemp As SqlCommand = New SqlCommand

            If cboTypesOfBackups.SelectedIndex = 1 Then
                sAddtlSQL = sAddtlSQL & " AND Error_Log<>''"
            End If

            Select Case cboDateOptions.SelectedIndex
                Case 0
                    sAddtlSQL = sAddtlSQL & " AND Backup_Run_Date>=@Date1"
                    ' Dates are passed as the text-box strings; the conversion to the column's
                    ' type happens on the server side.
                    cmdTemp.Parameters.AddWithValue("@Date1", txtDate1.Text)
                Case 1
                    sAddtlSQL = sAddtlSQL & " AND Backup_Run_Date=@Date1"
                    cmdTemp.Parameters.AddWithValue("@Date1", txtDate1.Text)
                Case 2
                    sAddtlSQL = sAddtlSQL & " AND (Backup_Run_Date>=@Date1 AND Backup_Run_Date<=@Date2)"
                    cmdTemp.Parameters.AddWithValue("@Date1", txtDate1.Text)
                    cmdTemp.Parameters.AddWithValue("@Date2", txtDate2.Text)
            End Select

            sSql = sSql & " WHERE " & sAddtlSQL.Substring(4)

            cmdTemp.CommandText = sSql
            cmdTemp.Connection = cnLocal

            Try
                ' The grid is emptied before reading, so on an error the message box follows a
                ' grid holding only the rows read so far.
                flxLogs.Rows.Clear()

                Using drTemp As SqlDataReader = cmdTemp.ExecuteReader

                    While drTemp.Read
                        objRow = New DataGridViewRow
                        objRow.CreateCells(flxLogs)

                        objRow.Cells(colDescription.Index).Value = drTemp("Description").ToString

                        ' A NULL Error_Log also converts to an empty string, so it shows as "No".
                        If drTemp("Error_Log").ToString = "" Then
                            objRow.Cells(colErrors.Index).Value = "No"
                        Else
                            objRow.Cells(colErrors.Index).Value = "Yes"
                        End If

                        objRow.Cells(colRunCPU.Index).Value = drTemp("Backup_Run_CPU").ToString
                        objRow.Cells(colRunDate.Index).Value = drTemp("Backup_Run_Date").ToString
                        objRow.Cells(colRunID.Index).Value = drTemp("UID").ToString

                        ' Only the code "A" means automatic; any other value, including NULL, is
                        ' shown as manual.
                        If drTemp("Backup_Run_Method").ToString = "A" Then
                            objRow.Cells(colRunMethod.Index).Value = "Automatic"
                        Else
                            objRow.Cells(colRunMethod.Index).Value = "Manual"
                        End If

                        ' The left join keeps logs with no matching job; for those rows BackupType
                        ' is NULL and the label falls back to "TRP Database", as it does for any
                        ' code other than 1 or 2.
                        If IsDBNull(drTemp("BackupType")) Then
                            objRow.Cells(colType.Index).Value = "TRP Database"
                        Else
                            Select Case drTemp("BackupType")
                                Case 2
                                    objRow.Cells(colType.Index).Value = "Selected Databases"
                                Case 1
                                    objRow.Cells(colType.Index).Value = "All Databases"
                                Case Else
                                    objRow.Cells(colType.Index).Value = "TRP Database"
                            End Select
                        End If

                        ' This cell is the button text that flxLogs_CellClick reacts to.
                        objRow.Cells(colViewLog.Index).Value = "View Log"

                        flxLogs.Rows.AddRange(objRow)
                    End While

                End Using

            Catch objException
                MsgBox(objException.Message)
            End Try

        End Using

    End Sub

#End Region

    Private Sub frmBackupHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Opens as a child of the main MDI form, pinned to its top-left corner.
        MdiParent = frmMain2
        Me.Top = 0
        Me.Left = 0

        pnlCalendar.Left = -1333

        blnLoading = True
        cboTypesOfBackups.SelectedIndex = 0
        blnLoading = False

        ' The date option is set before the first date, so the later text assignment's TextChanged
        ' handler sees option 0 and loads the last 90 days.
        cboDateOptions.SelectedIndex = 0
        txtDate1.Text = Format(Today.AddDays(-90), "MM/dd/yyyy")

    End Sub

    Private Sub txtDate1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDate1.KeyPress

        Select Case e.KeyChar
            Case "0" To "9"
                ' Digits are refused once the text, less any selection they would replace, already
                ' has 10 characters. For example, "01/01/2024" with nothing selected is blocked,
                ' but with two characters selected (8 left) it is accepted.
                If txtDate1.Text.Length - txtDate1.SelectionLength > 9 Then e.Handled = True
            Case "-", "/"
                If txtDate1.Text.Length > 9 Then
                    e.Handled = True
                Else
                    ' A separator is refused once three of that same character are already
                    ' present; "-" and "/" are counted separately. This check ignores the
                    ' selection.
                    If CountOccurrances(txtDate1.Text, e.KeyChar.ToString) > 2 Then
                        e.Handled = True
                    End If
                End If
            Case Else
                ' Chr(8) is Backspace, the only other key allowed through.
                If e.KeyChar <> Chr(8) Then e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Returns how many single-character positions of sSource equal sChar; sChar is compared as a
    ''' whole string, so a longer sChar never matches.
    ''' </summary>
    Private Function CountOccurrances(ByVal sSource As String, ByVal sChar As String) As Integer

        Dim positionCounter As Short
        Dim charCounter As Short = 0
        If sSource.Length = 0 Then Return 0
        For positionCounter = 0 To sSource.Length - 1
            If sSource.Substring(positionCounter, 1) = sChar Then
                charCounter = charCounter + 1
            End If
        Next positionCounter

        Return charCounter

    End Function

    Private Sub cboDateOptions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDateOptions.SelectedIndexChanged

        ' Option 2 is the between-dates range, the only option that uses the second date controls.
        If cboDateOptions.SelectedIndex = 2 Then
            lblProcessedBetween.Visible = True
            txtDate2.Visible = True
            cmdPickDate2.Visible = True
            ' Unlike the TextChanged handlers, this checks only that the text parses as a date,
            ' not that it falls within the calendar's range.
            If IsDate(txtDate1.Text) And IsDate(txtDate2.Text) Then QueryBackupLogs()
        Else
            lblProcessedBetween.Visible = False
            txtDate2.Visible = False
            cmdPickDate2.Visible = False
            If IsDate(txtDate1.Text) Then QueryBackupLogs()
        End If

    End Sub

    Private Sub flxLogs_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles flxLogs.CellClick

        If e.ColumnIndex = colViewLog.Index Then
            ' RowIndex -1 is the header row, which has no run to show.
            If e.RowIndex > -1 Then
                ' The run's UID reaches the viewer through this shared global, which must be set
                ' before the viewer loads.
                gloFormLoadModifier = Convert.ToString(flxLogs.Rows(e.RowIndex).Cells(colRunID.Index).Value)
                If frmViewBackupLogs.Visible Then
                    ' Closing an open viewer first makes Show load it again with the new UID,
                    ' rather than just bringing the old one forward.
                    frmViewBackupLogs.Close()
                End If
                frmViewBackupLogs.Show()
            End If
        End If

    End Sub

End Class
