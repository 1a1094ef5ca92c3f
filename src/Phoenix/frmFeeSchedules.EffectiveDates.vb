' Edits a fee schedule's effective date ranges and the per-transaction-code detail rows tied to
' one range, reading and writing the FEE_DATES and FEE_DETAIL tables through the shared connection
' cnLocal, which must already be open because nothing here opens it. The date header buttons open
' a collapsible editor pane and store the mode in cmdDateEditOK.Tag: -1 for a new range, or the
' UID of the range being edited. The OK handler refuses a range that overlaps another range of the
' same schedule, then inserts or updates and reloads the list with FillEffectiveDates. The detail
' pane follows the same pattern keyed on iFSUID, with iCodeUID and iDateUID naming the current
' schedule and range.
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Partial Public Class frmFeeSchedules
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on the clicked header button by its position: index 0 adds, 1 edits the range in
    ''' iDateUID, and 2 deletes it, so reordering the header buttons changes which action each one
    ''' runs.
    ''' </summary>
    Private Sub lcgEffectiveDates_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgEffectiveDates.CustomButtonClick
        If e.Button Is lcgEffectiveDates.CustomHeaderButtons.Item(0) Then
            ' Expanding the second panel shows the date editor, and the layout item grows from its
            ' collapsed height of 44 to 120 to make room for it.
            splitDates.Panel2Collapsed = False
            lciDateSplit.Height = 120
            ' A Tag of -1 tells cmdDateEditOK_Click to insert a new row rather than update one,
            ' and OK starts disabled so nothing is saved until a date is changed.
            cmdDateEditOK.Tag = -1
            cmdDateEditOK.Enabled = False
        ElseIf e.Button Is lcgEffectiveDates.CustomHeaderButtons.Item(1) Then
            'Start date
            dteStart.EditValue = ""
            'EndDate
            dteEnd.EditValue = ""
            ' The editors were blanked just above, so a missing row or a NULL column leaves them
            ' empty instead of showing the last range; only values IsDate accepts are copied in.
            Using cmd As New SqlCommand("SELECT * FROM FEE_DATES WHERE UID=@UID", cnLocal)
                cmd.Parameters.AddWithValue("@UID", iDateUID)
                Try
                    Using IsRead As SqlDataReader = cmd.ExecuteReader
                        If IsRead.HasRows Then
                            While IsRead.Read
                                If IsDate(IsRead("START_DATE")) Then
                                    dteStart.EditValue = IsRead("START_DATE")
                                End If
                                If IsDate(IsRead("END_DATE")) Then
                                    dteEnd.EditValue = IsRead("END_DATE")
                                End If
                            End While
                        End If
                    End Using
                Catch ex As SqlException
                    MsgBox(ex.Message)
                End Try
            End Using
            splitDates.Panel2Collapsed = False
            lciDateSplit.Height = 120
            cmdDateEditOK.Tag = iDateUID
            ' Loading the editors above raises their EditValueChanged handlers, which may have
            ' enabled OK, so disabling it here keeps OK off until the user really changes a date.
            ' The Tag now holds the row's UID, so the OK handler updates this row and leaves it
            ' out of its overlap check.
            cmdDateEditOK.Enabled = False
        ElseIf e.Button Is lcgEffectiveDates.CustomHeaderButtons.Item(2) Then
            'Delete
            If flxDates.SelectedCells.Count > 0 And flxDates.Columns.Count > 1 Then
                ' Only an explicit Yes deletes; No and Cancel both do nothing. The range named in
                ' the prompt is the first selected cell's value.
                If MsgBox("Are you sure you want to PERMANENTLY DELETE the Date Range '" & flxDates.SelectedCells(0).Value & "' and ALL of the Transaction Codes associated with it?", MsgBoxStyle.YesNoCancel, "Confirm Delete Effective Dates") = MsgBoxResult.Yes Then
                    ' Both statements run in one batch, so the detail rows of this schedule tied
                    ' to the range are removed along with the range row itself.
                    Using cmd As New SqlCommand("DELETE FROM FEE_DATES WHERE UID=@UID;" & vbCrLf & "DELETE FROM FEE_DETAIL WHERE FEE_UID=@FEE_UID AND DATE_UID=@UID", cnLocal)
                        cmd.Parameters.AddWithValue("@UID", iDateUID)
                        cmd.Parameters.AddWithValue("@FEE_UID", iCodeUID)
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As SqlException
                            MsgBox(ex.Message)
                        End Try
                    End Using
                    ' The list is reloaded even when the delete raised a SqlException, after its
                    ' message has been shown.
                    FillEffectiveDates()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Both date editors enable OK on any change, but whenever blnCanSave is False OK stays
    ''' disabled.
    ''' </summary>
    Private Sub dteStart_EditValueChanged(sender As Object, e As EventArgs) Handles dteStart.EditValueChanged
        Me.cmdDateEditOK.Enabled = blnCanSave
    End Sub

    Private Sub dteEnd_EditValueChanged(sender As Object, e As EventArgs) Handles dteEnd.EditValueChanged
        Me.cmdDateEditOK.Enabled = blnCanSave
    End Sub

    Private Sub cmdDetailCancel_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Collapses the editor and returns the layout item to height 44 without saving; the Tag is
    ''' left alone and is reset by the next Add or Edit click.
    ''' </summary>
    Private Sub cmdDateEditCancel_Click(sender As Object, e As EventArgs) Handles cmdDateEditCancel.Click
        splitDates.Panel2Collapsed = True
        lciDateSplit.Height = 44
    End Sub

    ''' <summary>
    ''' Validates the edited range against the schedule's other ranges, writes it as an insert or
    ''' update according to the Tag, then reloads the list and closes the editor.
    ''' </summary>
    Private Sub cmdDateEditOK_Click(sender As Object, e As EventArgs) Handles cmdDateEditOK.Click
        'Frist ensure that the new (or changed) dates don't overlap with any other date ranges for this code
        Dim dtStart As Date
        ' Blank dates stand for open ends: a missing start becomes 01/01/1900 and a missing end
        ' 12/31/2999 for the overlap test only, while the saved row holds NULL. Example: start
        ' 07/01 with a blank end is tested as 07/01–12/31/2999. Against an existing 01/01–06/30 it
        ' is accepted because 06/30 is not after 07/01. Against an existing 01/01 with a NULL end,
        ' read as 12/31/2999, it is rejected.
        If IsDate(dteStart.EditValue) Then
            dtStart = CDate(dteStart.EditValue)
        Else
            dtStart = CDate("01/01/1900")
        End If
        Dim dtEnd As Date
        If IsDate(dteEnd.EditValue) Then
            dtEnd = CDate(dteEnd.EditValue)
        Else
            dtEnd = CDate("12/31/2999")
        End If
        Dim dtCdStart As Date
        Dim dtCdEnd As Date
        ' This reads every range of the schedule except the row whose UID is in the Tag.
        Using cmd As New SqlCommand("SELECT * FROM [FEE_DATES] WHERE FEE_UID = @FUID AND UID <> @UID", cnLocal)
            cmd.Parameters.AddWithValue("@FUID", iCodeUID)
            ' In edit mode the Tag holds the range's own UID, so its stored dates are left out and
            ' cannot clash with the new ones.
            cmd.Parameters.AddWithValue("@UID", cmdDateEditOK.Tag)
            Try
                Using IsRead As SqlDataReader = cmd.ExecuteReader
                    While IsRead.Read
                        If IsDate(IsRead("START_DATE")) Then
                            dtCdStart = CDate(IsRead("START_DATE"))
                        Else
                            dtCdStart = CDate("01/01/1900")
                        End If
                        If IsDate(IsRead("END_DATE")) Then
                            dtCdEnd = CDate(IsRead("END_DATE"))
                        Else
                            dtCdEnd = CDate("12/31/2999")
                        End If
                        ' The test uses strict comparisons, so ranges that only share an
                        ' endpoint pass. Existing 01/01–06/30 and new 06/30–12/31 is accepted.
                        ' Existing 01/01–12/31 and new 03/01–06/30 is rejected.
                        If dtCdStart < dtEnd And dtCdEnd > dtStart Then
                            MsgBox("The End Date you have selected overlaps another fee schedule effective date range. Please edit that range FIRST before saving this change.")
                            ' Leaving here keeps the editor open with the user's dates so they can
                            ' be changed or cancelled, and nothing is written.
                            Exit Sub
                        End If
                    End While
                End Using
            Catch ex As Exception
                ' A failure while reading is only reported, and execution then continues to the
                ' save below.
                MsgBox(ex.Message)
            End Try
        End Using
        ' The Add button's -1 means insert, and any numeric Tag is the UID of the range to update.
        ' A Tag that is neither skips both branches and only refreshes.
        If cmdDateEditOK.Tag = -1 Then
            'Add
            Using cmd As New SqlCommand("INSERT INTO [FEE_DATES] ([FEE_UID],[START_DATE],[END_DATE]) VALUES (@FEE_UID,@START_DATE,@END_DATE)", cnLocal)
                cmd.Parameters.AddWithValue("@FEE_UID", iCodeUID)
                ' Blank or invalid editor values are written as NULL, which the reads above treat
                ' as an open start or end.
                If IsDate(dteStart.EditValue) Then
                    cmd.Parameters.AddWithValue("@START_DATE", dteStart.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@START_DATE", DBNull.Value)
                End If
                If IsDate(dteEnd.EditValue) Then
                    cmd.Parameters.AddWithValue("@END_DATE", dteEnd.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@END_DATE", DBNull.Value)
                End If
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As SqlException
                    MsgBox(ex.Message)
                End Try
            End Using
        ElseIf IsNumeric(cmdDateEditOK.Tag) Then
            'update
            Using cmd As New SqlCommand("UPDATE [FEE_DATES] SET [START_DATE] = @START_DATE,[END_DATE] = @END_DATE WHERE UID=@UID", cnLocal)
                If IsDate(dteStart.EditValue) Then
                    cmd.Parameters.AddWithValue("@START_DATE", dteStart.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@START_DATE", DBNull.Value)
                End If
                If IsDate(dteEnd.EditValue) Then
                    cmd.Parameters.AddWithValue("@END_DATE", dteEnd.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@END_DATE", DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("@UID", cmdDateEditOK.Tag)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As SqlException
                    MsgBox(ex.Message)
                End Try
            End Using
        End If
        ' Reached after either save, even one that reported a SqlException, so the list is
        ' reloaded and the editor closed in every case except an overlap.
        FillEffectiveDates()
        splitDates.Panel2Collapsed = True
        lciDateSplit.Height = 44
    End Sub

    ''' <summary>
    ''' Closes the fee detail pane without writing anything.
    ''' </summary>
    Private Sub cmdFSDCancel_Click(sender As Object, e As EventArgs) Handles cmdFSDCancel.Click
        splitFeeSchedule.Panel2Collapsed = True
    End Sub

    ''' <summary>
    ''' Refuses an expected amount above the charge and a transaction code already used in the same
    ''' schedule and date range. It then updates the row iFSUID names, or inserts a new one when
    ''' iFSUID is not above -1, and finally closes the pane and reloads with FillFeeSchedules.
    ''' </summary>
    Private Sub cmdFSDOK_Click(sender As Object, e As EventArgs) Handles cmdFSDOK.Click
        If IsNumeric(txtExpected.EditValue) And IsNumeric(txtCharge.EditValue) Then
            ' The check runs only when both values are numeric, so a blank amount skips it.
            ' Example: expected 120 against a charge of 100 is refused, while 100 against 100
            ' passes.
            If txtExpected.EditValue > txtCharge.EditValue Then
                MsgBox("Your expected amount should be less than or equal to the charge amount. It's a truly rare insurance which pay more than what you are charging")
                Exit Sub
            End If
        End If
        'Make sure that we are not trying to add the same transaction code twice (not sure if we should keep this stricture)
        Using cmd As New SqlCommand("SELECT UID FROM [FEE_DETAIL] WHERE [TC_UID]=@TC_UID AND UID <> @FSUID AND [FEE_UID]=@FeeUID AND [DATE_UID]=@DATEUID", cnLocal)
            ' The row being edited is excluded through iFSUID, so re-saving a row with its own
            ' code does not count as a duplicate.
            cmd.Parameters.AddWithValue("@TC_UID", lupTransactionCode.EditValue)
            cmd.Parameters.AddWithValue("@FSUID", iFSUID)
            cmd.Parameters.AddWithValue("@FeeUID", iCodeUID)
            cmd.Parameters.AddWithValue("@DateUID", iDateUID)
            Try
                'If an instance exists, we're outta here. 
                Using IsRead As SqlDataReader = cmd.ExecuteReader
                    ' Any matching row aborts the save and leaves the pane open, while a read
                    ' error is only shown and the save goes on.
                    If IsRead.HasRows Then
                        MsgBox("This fee schedule already contains the transaction code '" & lupTransactionCode.Text & "'. You cannot have two instances of this transaction code in one fee schedule.")
                        Exit Sub
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The update leaves FEE_UID and DATE_UID untouched, so an edited row stays in its schedule
        ' and date range.
        If iFSUID > -1 Then
            Using cmd As New SqlCommand("UPDATE [FEE_DETAIL] SET [TC_UID] = @TC_UID,[CPT] = @CPT,[M1] = @M1,[M2] = @M2,[M3] = @M3,[M4] = @M4,[REVENUE_CODE] = @REVENUE_CODE,[CHARGE] = @CHARGE,[EXPECTED] = @EXPECTED,[COPAY] = @COPAY,[POS] = @POS WHERE UID=@UID", cnLocal)
                cmd.Parameters.AddWithValue("@TC_UID", lupTransactionCode.EditValue)
                cmd.Parameters.AddWithValue("@CPT", txtCPT.EditValue)
                cmd.Parameters.AddWithValue("@M1", txtM1.EditValue)
                cmd.Parameters.AddWithValue("@M2", txtM2.EditValue)
                cmd.Parameters.AddWithValue("@M3", txtM3.EditValue)
                cmd.Parameters.AddWithValue("@M4", txtM4.EditValue)
                cmd.Parameters.AddWithValue("@REVENUE_CODE", txtRevenueCode.EditValue)
                ' Only the three money fields are checked: a non-numeric charge, expected amount
                ' or copay is stored as NULL. The code, modifier, revenue code and POS values go
                ' in exactly as the editors hold them.
                If IsNumeric(txtCharge.EditValue) Then
                    cmd.Parameters.AddWithValue("@CHARGE", txtCharge.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@CHARGE", DBNull.Value)
                End If
                If IsNumeric(txtExpected.EditValue) Then
                    cmd.Parameters.AddWithValue("@EXPECTED", txtExpected.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@EXPECTED", DBNull.Value)
                End If
                If IsNumeric(txtCoPay.EditValue) Then
                    cmd.Parameters.AddWithValue("@COPAY", txtCoPay.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@COPAY", DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("@POS", Me.lupPOS.EditValue)
                cmd.Parameters.AddWithValue("@UID", iFSUID)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        Else
            ' New rows take their schedule and range from iCodeUID and iDateUID, so both must name
            ' the current selection before this runs.
            Dim strSQL As String = "INSERT INTO [FEE_DETAIL] ([FEE_UID],[DATE_UID],[TC_UID],[CPT],[M1],[M2],[M3],[M4],[REVENUE_CODE],[CHARGE],[EXPECTED],[COPAY],[POS])"
            strSQL += " VALUES (@FEE_UID,@DATE_UID,@TC_UID,@CPT,@M1,@M2,@M3,@M4,@REVENUE_CODE,@CHARGE,@EXPECTED,@COPAY,@POS)"
            Dim NewUID As Integer = -1
            Using cmd As New SqlCommand(strSQL, cnLocal)
                cmd.Parameters.AddWithValue("@FEE_UID", iCodeUID)
                cmd.Parameters.AddWithValue("@DATE_UID", iDateUID)
                cmd.Parameters.AddWithValue("@TC_UID", lupTransactionCode.EditValue)
                cmd.Parameters.AddWithValue("@CPT", txtCPT.EditValue)
                cmd.Parameters.AddWithValue("@M1", txtM1.EditValue)
                cmd.Parameters.AddWithValue("@M2", txtM2.EditValue)
                cmd.Parameters.AddWithValue("@M3", txtM3.EditValue)
                cmd.Parameters.AddWithValue("@M4", txtM4.EditValue)
                cmd.Parameters.AddWithValue("@REVENUE_CODE", txtRevenueCode.EditValue)
                ' The money fields follow the same NULL rule as in the update branch above.
                If IsNumeric(txtCharge.EditValue) Then
                    cmd.Parameters.AddWithValue("@CHARGE", txtCharge.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@CHARGE", DBNull.Value)
                End If
                If IsNumeric(txtExpected.EditValue) Then
                    cmd.Parameters.AddWithValue("@EXPECTED", txtExpected.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@EXPECTED", DBNull.Value)
                End If
                If IsNumeric(txtCoPay.EditValue) Then
                    cmd.Parameters.AddWithValue("@COPAY", txtCoPay.EditValue)
                Else
                    cmd.Parameters.AddWithValue("@COPAY", DBNull.Value)
                End If
                cmd.Parameters.AddWithValue("@POS", Me.lupPOS.EditValue)

                cmd.Parameters.AddWithValue("@UID", iFSUID)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If
        ' The pane closes and the list reloads after the write whether or not it raised an error,
        ' whose message was already shown.
        splitFeeSchedule.Panel2Collapsed = True
        FillFeeSchedules()
    End Sub

End Class
