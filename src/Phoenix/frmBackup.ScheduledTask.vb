' Runs saved backup jobs from this settings form, either on demand or from a timer, and records
' cancellation and errors. It also turns the scheduling controls into a Windows Task Scheduler
' task that relaunches this executable with the job ID and the database name. Panels are shown and
' hidden by moving their Left between 3 and -1333 rather than by toggling visibility.
' asBackupErrors, iRunID and blnCancel are form-level state that the run, cancel and logging code
' here read or write. AddScheduledTask and DeleteScheduledTask build the same command line,
' because deletion finds the task only by matching that text.
Imports System.IO
Imports System.Net.Mail
Imports Rebex
Imports Rebex.IO
Imports System.Threading
Imports Microsoft.Win32.TaskScheduler
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors

Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

#Region "Backup Job Functions"
    ''' <summary>
    ''' Returns sExistingFileName with a "(n)" counter inserted before its last extension. n is the
    ''' smallest value from 0 up whose candidate matches no entry of asFileNames, ignoring case and
    ''' skipping the entry at iCurrentIndex. A counter is always inserted, even when n is 0.
    ''' Example: "db.bak" with siblings "db(0).bak" and "DB(1).BAK" tries db(0).bak, then db(1).bak,
    ''' and returns "db(2).bak".
    ''' </summary>
    Private Function ChangeBackupFileName(ByVal sExistingFileName As String, asFileNames() As String, iCurrentIndex As Integer) As String

        '-- Find the last "." in the name, if any
        Dim iPointPosition As Integer = InStrRev(sExistingFileName, ".", , CompareMethod.Binary)

        'ok, we're going to do something slightly convoluted to account for the change from my_computer.vsp_2006_12_18.bak
        'to "my_computer.vsp(1)_2006_12_18.bak".  In effect, we loop through all of the file names of the current package,
        'adding 1 to the number of extra characters we ADD EACH TIME, until we are able to find a filename that does NOT
        'exist
        Dim sFileName As String
        Dim sExtension As String
        ' A name with no dot keeps its whole text and gets the counter appended at the end, so
        ' "db" becomes "db(0)".
        If iPointPosition = 0 Then
            'eh, guess there is no extension
            sFileName = sExistingFileName
            sExtension = ""
        Else
            ' InStrRev is 1-based, so for "db.bak" it returns 3. Substring(0, 2) then gives "db",
            ' and Substring(2) gives ".bak" with its dot.
            sFileName = sExistingFileName.Substring(0, iPointPosition - 1)
            sExtension = sExistingFileName.Substring(iPointPosition - 1)
        End If

        Dim iExtraCharacters As Integer = 0
        Dim iLoops As Integer

        Do
            ' The pass runs one index past the end of asFileNames. A name is returned when that
            ' extra index is reached, and the entry at iCurrentIndex itself is never compared.
            For iLoops = 0 To UBound(asFileNames) + 1
                If iLoops > UBound(asFileNames) Then
                    '-- we made it all the way through and found no matching filenames, so accept the name that we 
                    '-- were given and return
                    Return sFileName & "(" & iExtraCharacters & ")" & sExtension
                ElseIf iLoops <> iCurrentIndex Then
                    ' Candidate and entry are both upper-cased, so names that differ only in case
                    ' count as taken.
                    If (sFileName.ToUpper & "(" & iExtraCharacters & ")" & sExtension.ToUpper) = asFileNames(iLoops).ToUpper Then
                        '-- we had a match, so break out and try again
                        iExtraCharacters += 1
                        ' Exit For restarts the scan from index 0 with the larger counter, since
                        ' an entry checked earlier may match the new candidate.
                        Exit For
                    End If
                End If
            Next iLoops
        Loop
    End Function

    ''' <summary>
    ''' Runs the job shown on the form after a Yes/No confirmation whose default is No. It refuses
    ''' while unsaved edits exist (cmdSave enabled) or while lblID holds no job ID.
    ''' </summary>
    Private Sub cmdRunNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRunNow.Click
        Dim iReturn As Integer = 0
        If cmdSave.Enabled = True Then
            MsgBox("You must save your changes first before attempting to run this backup job")
            Exit Sub
        End If
        If lblID.Text = "" Then
            MsgBox("You need to save a backup job (which is a list of the settings for this backup, like where to put it, whether to compress it, etc.) before you run the backup")
            Exit Sub
        End If
        If (MsgBox("Are you sure you would like to run this backup job now: " & txtDescription.Text & "?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo, "Confirm Run Backup") = MsgBoxResult.Yes) Then
            '-- we show the right panel so users can see what's going on
            Me.pnlSettings.Left = -1333
            Me.pnlRunLog.Left = 3
            ' Only a return of 0 counts as success; any other value takes the error path. The
            ' False passed here is what differs from the True passed by the timer.
            iReturn = RunBackup(CInt(lblID.Text), False)
            If iReturn = 0 Then
                MsgBox("Your backup completed successfully")
            Else
                ' iRunID above -1 is taken as the Backup_Logs row to update. Otherwise the errors
                ' are not stored and only the warning is shown.
                If Me.iRunID > -1 Then
                    '-- save the errors by itself in case nothing else made it into the log
                    Using SqlCmd As New SqlClient.SqlCommand("Update Backup_Logs Set Error_Log=@ErrLog WHERE UID=@RunID", cnLocal)
                        SqlCmd.Parameters.AddWithValue("@RunID", iRunID)
                        ' Each collected error becomes one line of Error_Log, and the UPDATE
                        ' replaces whatever that column held before.
                        SqlCmd.Parameters.AddWithValue("@ErrLog", Join(asBackupErrors, vbNewLine))
                        Try
                            SqlCmd.ExecuteNonQuery()
                        Catch ex As Exception
                            ' A failed log write is reported, but it does not stop the warning
                            ' below from showing.
                            MsgBox(ex.Message)
                        End Try
                    End Using
                End If
                MsgBox("Warning! Your backup job had errors. Please review the log carefully to determine what went wrong")
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Only sets the flag; nothing in this handler stops work itself, so cancellation takes
        ' effect wherever blnCancel is checked.
        blnCancel = True
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        '-- show the backup settings
        pnlRunLog.Left = -1333
        pnlSettings.Left = 3

    End Sub

    Private Sub CancelBackup()
        Me.lstCurrentActivity.Items.Add("User Cancelled Backup")
        ' Setting TopIndex to the last item scrolls the list so the newest entry stays visible.
        Me.lstCurrentActivity.TopIndex = Me.lstCurrentActivity.Items.Count - 1
        ' Grows asBackupErrors by one slot and keeps its contents. UBound needs the array to
        ' exist, so it must be allocated before this runs.
        ReDim Preserve asBackupErrors(UBound(asBackupErrors) + 1)
        ' The cancel message just added to the list is also stored as an error, so it reaches
        ' Error_Log whenever the array is joined and written there.
        asBackupErrors(UBound(asBackupErrors)) = Me.lstCurrentActivity.Items.Item(Me.lstCurrentActivity.Items.Count - 1)
        ' Re-enabling OK lets the user go back from the run log panel to the settings.
        cmdOK.Enabled = True
    End Sub

    Private Sub tmrRunBackup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRunBackup.Tick
        '-- we need a routine or timer call just to RunBackup for a specified backup on the second of its run time
        tmrRunBackup.Enabled = False
        ' gloBackupID picks the job to run. The True argument is what distinguishes this call from
        ' the Run Now button.
        RunBackup(gloBackupID, True)
    End Sub

    Private Sub ckSchedule_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSchedule.EnabledChanged
        ' Reacts to Enabled, not Checked. The machine name is filled in, upper-cased, whenever the
        ' checkbox becomes enabled, and it is cleared when the checkbox is disabled.
        If ckSchedule.Enabled Then
            Me.txtTaskCPUName.Text = My.Computer.Name.ToUpper
        Else
            Me.txtTaskCPUName.Text = ""
        End If
        '-- screw with the panel - if the schedule checkbox is unchecked, all controls in the panel
        '-- should be disabled and greyed
        gbTaskOccurranceDetail.Enabled = ckSchedule.Enabled
        gbTaskOccurs.Enabled = ckSchedule.Enabled
        gbTaskRunOptions.Enabled = ckSchedule.Enabled
        gbTaskStartsOn.Enabled = ckSchedule.Enabled
    End Sub

    ''' <summary>
    ''' Builds one Task Scheduler definition from the scheduling controls and registers it in the
    ''' root folder. Exactly one trigger is added, chosen by the first branch below whose condition
    ''' holds. If optOccursDaily or optOccursMonthly is checked without a matching sub-option, the
    ''' tests fall through to the later branches.
    ''' </summary>
    Private Sub AddScheduledTask()

        Dim sDayName As String
        Dim sDayNums As String

        Using ts As TaskService = New TaskService()
            Dim td As TaskDefinition = ts.NewTask()
            td.RegistrationInfo.Description = Me.txtDescription.Text
            ' InteractiveToken runs the task only in the user's logged-on session.
            td.Principal.LogonType = TaskLogonType.InteractiveToken

            ' An unparseable start date is replaced by today in MM/dd/yyyy form, so the start
            ' boundaries below always have a date part to parse.
            If IsDate(txtTaskStartDate.Text) = False Then
                txtTaskStartDate.Text = Format(Today, "MM/dd/yyyy")
            End If

            '-- Note: Start Time must be set in the trigger, not with a seperate 'start time' property of the 
            '-- task definition

            If optRunUsingCredentials.Checked Then
                If txtSTUserName.Text <> "" Then
                    td.Principal.UserId = Me.txtSTUserName.Text
                End If
                If txtSTPassword.Text <> "" Then
                    '-- password property was not accessable in my version
                End If
            End If
            If Me.optOccursComputerStarts.Checked Then
                Dim tBoot As New BootTrigger()
                ' Each StartBoundary joins the date text and the time control text with a space,
                ' so the two together must parse as one date-time.
                tBoot.StartBoundary = CDate(txtTaskStartDate.Text & " " & tmStart.Text)

                ' An end date that is blank or not parseable leaves EndBoundary at the trigger's
                ' default, so no end is set here.
                If txtTaskEndsOn.Text <> "" Then
                    If IsDate(txtTaskEndsOn.Text) Then
                        tBoot.EndBoundary = CDate(txtTaskEndsOn.Text)
                    Else
                        '-- leave it empty
                    End If
                End If
                td.Triggers.Add(tBoot)
            ElseIf optOccursDaily.Checked And optDailyEvery.Checked Then
                ' The constructor's interval of 1 is replaced by udDaily below, so a spinner value
                ' of 3 runs every third day.
                Dim tDaily As New DailyTrigger(1)
                tDaily.StartBoundary = CDate(txtTaskStartDate.Text & " " & tmStart.Text)
                '-- set the End by date if it was selected
                If txtTaskEndsOn.Text <> "" Then
                    If IsDate(txtTaskEndsOn.Text) Then
                        tDaily.EndBoundary = CDate(txtTaskEndsOn.Text)
                    Else
                        '-- leave it empty
                    End If
                End If
                tDaily.DaysInterval = Convert.ToInt16(udDaily.Value)
                td.Triggers.Add(tDaily)
            ElseIf optOccursDaily.Checked And optWeekdays.Checked Then
                ' The Sunday passed here is replaced below by the Monday-to-Friday mask with a
                ' one-week interval, giving a run on every weekday.
                Dim tWeekDay As New WeeklyTrigger(DaysOfTheWeek.Sunday, 1)
                tWeekDay.StartBoundary = CDate(txtTaskStartDate.Text & " " & tmStart.Text)

                If txtTaskEndsOn.Text <> "" Then
                    If IsDate(txtTaskEndsOn.Text) Then
                        tWeekDay.EndBoundary = CDate(txtTaskEndsOn.Text)
                    Else
                        '-- leave it empty
                    End If
                End If
                tWeekDay.WeeksInterval = 1
                tWeekDay.DaysOfWeek = DaysOfTheWeek.Monday Or DaysOfTheWeek.Tuesday Or DaysOfTheWeek.Wednesday Or DaysOfTheWeek.Thursday Or DaysOfTheWeek.Friday
                td.Triggers.Add(tWeekDay)
            ElseIf optOccursMonthly.Checked And optMonthOnDayOfMonth.Checked Then
                '-- add monthly trigger, on Month X Day Y
                Dim tMonthDayM As New MonthlyTrigger(1, MonthsOfTheYear.AllMonths)
                tMonthDayM.StartBoundary = CDate(txtTaskStartDate.Text & " " & tmStart.Text)
                If txtTaskEndsOn.Text <> "" Then
                    If IsDate(txtTaskEndsOn.Text) Then
                        tMonthDayM.EndBoundary = CDate(txtTaskEndsOn.Text)
                    End If
                End If

                ' Months are read by searching the text for month names, and "All Months" wins
                ' outright. Otherwise each named month's flag is added; since every month is a
                ' separate bit, adding each once gives the same mask as Or. If no name matches,
                ' all months are used, and blank text keeps the constructor's AllMonths.
                If txtMonthlyMonths.Text <> "" Then
                    If txtMonthlyMonths.Text.Contains("All Months") Then
                        '-- As many nice things as Structs can do (return strings, integers, autoincrement, etc.) it cannot
                        '-- be passed as, say, int16.  It must be passed as a struct for the call to C++ to work.  Even 
                        '-- though a multi-byte int might look like a 1, it is not.
                        tMonthDayM.MonthsOfYear = MonthsOfTheYear.AllMonths
                    Else
                        ' Starting from 0 lets the January check assign and the later checks add,
                        ' without carrying over the constructor's value.
                        tMonthDayM.MonthsOfYear = 0
                        If txtMonthlyMonths.Text.Contains("January") Then
                            tMonthDayM.MonthsOfYear = MonthsOfTheYear.January
                        End If
                        If txtMonthlyMonths.Text.Contains("February") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.February
                        End If
                        If txtMonthlyMonths.Text.Contains("March") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.March
                        End If
                        If txtMonthlyMonths.Text.Contains("April") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.April
                        End If
                        If txtMonthlyMonths.Text.Contains("May") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.May
                        End If
                        If txtMonthlyMonths.Text.Contains("June") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.June
                        End If
                        If txtMonthlyMonths.Text.Contains("July") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.July
                        End If
                        If txtMonthlyMonths.Text.Contains("August") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.August
                        End If
                        If txtMonthlyMonths.Text.Contains("September") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.September
                        End If
                        If txtMonthlyMonths.Text.Contains("October") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.October
                        End If
                        If txtMonthlyMonths.Text.Contains("November") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.November
                        End If
                        If txtMonthlyMonths.Text.Contains("December") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.December
                        End If
                        If tMonthDayM.MonthsOfYear = 0 Then
                            tMonthDayM.MonthsOfYear = MonthsOfTheYear.AllMonths
                        End If
                    End If
                End If
                If txtMonthlyDays.Text <> "" Then
                    ' The leading space lets " 1st" match a day listed first, while keeping "
                    ' 1st", " 2nd" and " 3rd" from matching inside "21st", "22nd" and "23rd".
                    ' Example: "1st, 21st" becomes " 1st, 21st", which matches " 1st" and "21st"
                    ' only, building "1,21,".
                    sDayName = " " & txtMonthlyDays.Text
                    sDayNums = ""
                    If sDayName.Contains(" 1st") Then
                        sDayNums &= "1,"
                    End If
                    If sDayName.Contains(" 2nd") Then
                        sDayNums &= "2,"
                    End If
                    If sDayName.Contains(" 3rd") Then
                        sDayNums &= "3,"
                    End If
                    If sDayName.Contains(" 4th") Then
                        sDayNums &= "4,"
                    End If
                    If sDayName.Contains(" 5th") Then
                        sDayNums &= "5,"
                    End If
                    If sDayName.Contains(" 6th") Then
                        sDayNums &= "6,"
                    End If
                    If sDayName.Contains(" 7th") Then
                        sDayNums &= "7,"
                    End If
                    If sDayName.Contains(" 8th") Then
                        sDayNums &= "8,"
                    End If
                    If sDayName.Contains(" 9th") Then
                        sDayNums &= "9,"
                    End If
                    If sDayName.Contains("10th") Then
                        sDayNums &= "10,"
                    End If
                    If sDayName.Contains("11th") Then
                        sDayNums &= "11,"
                    End If
                    If sDayName.Contains("12th") Then
                        sDayNums &= "12,"
                    End If
                    If sDayName.Contains("13th") Then
                        sDayNums &= "13,"
                    End If
                    If sDayName.Contains("14th") Then
                        sDayNums &= "14,"
                    End If
                    If sDayName.Contains("15th") Then
                        sDayNums &= "15,"
                    End If
                    If sDayName.Contains("16th") Then
                        sDayNums &= "16,"
                    End If
                    If sDayName.Contains("17th") Then
                        sDayNums &= "17,"
                    End If
                    If sDayName.Contains("18th") Then
                        sDayNums &= "18,"
                    End If
                    If sDayName.Contains("19th") Then
                        sDayNums &= "19,"
                    End If
                    If sDayName.Contains("20th") Then
                        sDayNums &= "20,"
                    End If
                    If sDayName.Contains("21st") Then
                        sDayNums &= "21,"
                    End If
                    If sDayName.Contains("22nd") Then
                        sDayNums &= "22,"
                    End If
                    If sDayName.Contains("23rd") Then
                        sDayNums &= "23,"
                    End If
                    If sDayName.Contains("24th") Then
                        sDayNums &= "24,"
                    End If
                    If sDayName.Contains("25th") Then
                        sDayNums &= "25,"
                    End If
                    If sDayName.Contains("26th") Then
                        sDayNums &= "26,"
                    End If
                    If sDayName.Contains("27th") Then
                        sDayNums &= "27,"
                    End If
                    If sDayName.Contains("28th") Then
                        sDayNums &= "28,"
                    End If
                    If sDayName.Contains("29th") Then
                        sDayNums &= "29,"
                    End If
                    If sDayName.Contains("30th") Then
                        sDayNums &= "30,"
                    End If
                    If sDayName.Contains("31st") Then
                        sDayNums &= "31,"
                    End If
                    If sDayNums.Length > 0 Then
                        ' The trailing comma is dropped before splitting, so "1,21," yields [1,
                        ' 21]. If no ordinal matched, DaysOfMonth keeps the value the constructor
                        ' gave it.
                        sDayNums = sDayNums.Substring(0, sDayNums.Length - 1)
                        Dim iNums() As String = sDayNums.Split(","c)
                        Dim aInts() As Integer = Array.ConvertAll(iNums, Function(str) Int32.Parse(str))
                        tMonthDayM.DaysOfMonth = aInts
                    End If
                End If
                '-- end logic to deal with months
                td.Triggers.Add(tMonthDayM)

            ElseIf optOccursMonthly.Checked And optMonthOnDayOfWeek.Checked Then
                '-- add monthly trigger, on Month X Day Y
                Dim tMonthDayM As New MonthlyDOWTrigger(DaysOfTheWeek.Sunday, MonthsOfTheYear.AllMonths, WhichWeek.FirstWeek)
                tMonthDayM.StartBoundary = CDate(txtTaskStartDate.Text & " " & tmStart.Text)
                If txtTaskEndsOn.Text <> "" Then
                    If IsDate(txtTaskEndsOn.Text) Then
                        tMonthDayM.EndBoundary = CDate(txtTaskEndsOn.Text)
                    End If
                End If

                ' Months are parsed exactly as in the day-of-month branch above, with the same
                ' fallback to all months.
                If txtMonthlyMonths.Text <> "" Then
                    If txtMonthlyMonths.Text.Contains("All Months") Then
                        tMonthDayM.MonthsOfYear = MonthsOfTheYear.AllMonths
                    Else
                        tMonthDayM.MonthsOfYear = 0
                        If txtMonthlyMonths.Text.Contains("January") Then
                            tMonthDayM.MonthsOfYear = MonthsOfTheYear.January
                        End If
                        If txtMonthlyMonths.Text.Contains("February") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.February
                        End If
                        If txtMonthlyMonths.Text.Contains("March") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.March
                        End If
                        If txtMonthlyMonths.Text.Contains("April") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.April
                        End If
                        If txtMonthlyMonths.Text.Contains("May") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.May
                        End If
                        If txtMonthlyMonths.Text.Contains("June") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.June
                        End If
                        If txtMonthlyMonths.Text.Contains("July") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.July
                        End If
                        If txtMonthlyMonths.Text.Contains("August") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.August
                        End If
                        If txtMonthlyMonths.Text.Contains("September") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.September
                        End If
                        If txtMonthlyMonths.Text.Contains("October") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.October
                        End If
                        If txtMonthlyMonths.Text.Contains("November") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.November
                        End If
                        If txtMonthlyMonths.Text.Contains("December") Then
                            tMonthDayM.MonthsOfYear += MonthsOfTheYear.December
                        End If
                        If tMonthDayM.MonthsOfYear = 0 Then
                            tMonthDayM.MonthsOfYear = MonthsOfTheYear.AllMonths
                        End If
                    End If
                End If
                ' Weekdays are read only when the weeks text is non-empty; otherwise the
                ' constructor's Sunday and FirstWeek stay in place.
                If txtMonthlyWeeks.Text <> "" Then
                    '-- Functions = First, Second, Third, Fourth, Last - weeks in the month X occurs on
#Region "Parse out the Week(s) that this task will occur"
                    ' Only "All Weeks", "First", "Second", "Third" and "Fourth" are recognised.
                    ' The week flags are added like the month flags, and no match falls back to
                    ' the first week.
                    If txtMonthlyWeeks.Text.Contains("All Weeks") Then
                        tMonthDayM.WeeksOfMonth = WhichWeek.AllWeeks
                    Else
                        tMonthDayM.WeeksOfMonth = 0
                        If txtMonthlyWeeks.Text.Contains("First") Then
                            tMonthDayM.WeeksOfMonth = WhichWeek.FirstWeek
                        End If
                        If txtMonthlyWeeks.Text.Contains("Second") Then
                            tMonthDayM.WeeksOfMonth += WhichWeek.SecondWeek
                        End If
                        If txtMonthlyWeeks.Text.Contains("Third") Then
                            tMonthDayM.WeeksOfMonth += WhichWeek.ThirdWeek
                        End If
                        If txtMonthlyWeeks.Text.Contains("Fourth") Then
                            tMonthDayM.WeeksOfMonth += WhichWeek.FourthWeek
                        End If
                        If tMonthDayM.WeeksOfMonth = 0 Then
                            tMonthDayM.WeeksOfMonth = WhichWeek.FirstWeek
                        End If
                    End If
#End Region
                    If txtMonthlyWeekdays.Text <> "" Then
#Region "Add the day(s) that this task will occur"

                        '-- parse out the and add the days that this task will run on
                        If txtMonthlyWeekdays.Text.Contains("All Days") Then
                            tMonthDayM.DaysOfWeek = DaysOfTheWeek.AllDays
                        Else
                            tMonthDayM.DaysOfWeek = 0
                            If txtMonthlyWeekdays.Text.Contains("Sunday") Then
                                tMonthDayM.DaysOfWeek = DaysOfTheWeek.Sunday
                            End If
                            If txtMonthlyWeekdays.Text.Contains("Monday") Then
                                tMonthDayM.DaysOfWeek += DaysOfTheWeek.Monday
                            End If
                            If txtMonthlyWeekdays.Text.Contains("Tuesday") Then
                                tMonthDayM.DaysOfWeek += DaysOfTheWeek.Tuesday
                            End If
                            If txtMonthlyWeekdays.Text.Contains("Wednesday") Then
                                tMonthDayM.DaysOfWeek += DaysOfTheWeek.Wednesday
                            End If
                            If txtMonthlyWeekdays.Text.Contains("Thursday") Then
                                tMonthDayM.DaysOfWeek += DaysOfTheWeek.Thursday
                            End If
                            If txtMonthlyWeekdays.Text.Contains("Friday") Then
                                tMonthDayM.DaysOfWeek += DaysOfTheWeek.Friday
                            End If
                            If txtMonthlyWeekdays.Text.Contains("Saturday") Then
                                tMonthDayM.DaysOfWeek += DaysOfTheWeek.Saturday
                            End If
                            If tMonthDayM.DaysOfWeek = 0 Then
                                tMonthDayM.DaysOfWeek = DaysOfTheWeek.Sunday
                            End If
                        End If
#End Region
                    End If
                End If
                td.Triggers.Add(tMonthDayM)
            ElseIf optOccursOnce.Checked Then
                Dim tOnce As New TimeTrigger()
                ' A one-time trigger fires once, at its start boundary.
                tOnce.StartBoundary = CDate(txtTaskStartDate.Text & " " & tmStart.Text)
                If txtTaskEndsOn.Text <> "" Then
                    If IsDate(txtTaskEndsOn.Text) Then
                        tOnce.EndBoundary = CDate(txtTaskEndsOn.Text)
                    Else
                        '-- leave it empty
                    End If
                End If
                td.Triggers.Add(tOnce)
            ElseIf optOccursWeekly.Checked Then
                ' Both constructor arguments are replaced below: the interval from udWeeks and the
                ' days from the checkboxes.
                Dim tWeekly As New WeeklyTrigger(1, 1)
                tWeekly.StartBoundary = CDate(txtTaskStartDate.Text & " " & tmStart.Text)
                If txtTaskEndsOn.Text <> "" Then
                    If IsDate(txtTaskEndsOn.Text) Then
                        tWeekly.EndBoundary = CDate(txtTaskEndsOn.Text)
                    Else
                        '-- leave it empty
                    End If
                End If
                tWeekly.WeeksInterval = Convert.ToInt16(udWeeks.Value)
                '-- look for any days to be selected in the Daily Weekly pane
                tWeekly.DaysOfWeek = 0
                If ckSunday.Checked Then
                    tWeekly.DaysOfWeek += DaysOfTheWeek.Sunday
                End If
                If ckMonday.Checked Then
                    tWeekly.DaysOfWeek += DaysOfTheWeek.Monday
                End If
                If ckTuesday.Checked Then
                    tWeekly.DaysOfWeek += DaysOfTheWeek.Tuesday
                End If
                If ckWednesday.Checked Then
                    tWeekly.DaysOfWeek += DaysOfTheWeek.Wednesday
                End If
                If ckThursday.Checked Then
                    tWeekly.DaysOfWeek += DaysOfTheWeek.Thursday
                End If
                If ckFriday.Checked Then
                    tWeekly.DaysOfWeek += DaysOfTheWeek.Friday
                End If
                If ckSaturday.Checked Then
                    tWeekly.DaysOfWeek += DaysOfTheWeek.Saturday
                End If
                If tWeekly.DaysOfWeek = 0 Then
                    tWeekly.DaysOfWeek = DaysOfTheWeek.Sunday
                End If
                td.Triggers.Add(tWeekly)
            Else
                '-- no trigger was selected by the user so we'll drop in an 'execute immediatley' trigger
                Dim tOnce As New TimeTrigger()
                ' Built like the once branch, so with no schedule option selected the task fires a
                ' single time at the start date and time.
                tOnce.StartBoundary = CDate(txtTaskStartDate.Text & " " & tmStart.Text)
                If txtTaskEndsOn.Text <> "" Then
                    If IsDate(txtTaskEndsOn.Text) Then
                        tOnce.EndBoundary = CDate(txtTaskEndsOn.Text)
                    Else
                        '-- leave it empty
                    End If
                End If
                td.Triggers.Add(tOnce)
            End If
            '-- add the execution steps
            td.Actions.Add(New ExecAction(Application.ExecutablePath, "-B" & Me.lblID.Text & " """ & cnLocal.Database & """", My.Application.Info.DirectoryPath))

            ' This runs after the credential branch, so the registered principal is always the
            ' current Windows user name in upper case.
            td.Principal.UserId = My.User.Name.ToUpper

            ' The task name is a fixed prefix plus the job ID. Its action, added above, launches
            ' this executable with "-B", the job ID and the quoted database name, working in the
            ' application folder.
            ts.RootFolder.RegisterTaskDefinition("Backup Pro Backup Job " & Me.lblID.Text, td)

        End Using

    End Sub

    Private Sub DeleteScheduledTask()
        '-- loop at tasks - if we find any with our execute line and our backup id - bam!
        Using ts As TaskService = New TaskService()
            ' Every task in the root folder is checked action by action, and a task with a
            ' matching action is deleted by its name.
            For Each taskFound As Microsoft.Win32.TaskScheduler.Task In ts.RootFolder.Tasks
                For Each ta As Microsoft.Win32.TaskScheduler.Action In taskFound.Definition.Actions
                    ' The action's text must match exactly, ignoring case, so the task for job 1
                    ' ("-B1") is never taken for job 12 ("-B12"). The executable is the one
                    ' AddScheduledTask registers, and only the root folder is searched.
                    If ta.ToString.ToUpper = (Application.ExecutablePath & " -B" & Me.lblID.Text & " """ & cnLocal.Database & """").ToUpper Then
                        ts.RootFolder.DeleteTask(taskFound.Name)
                    End If
                Next
            Next
        End Using
    End Sub

#End Region

    ''' <summary>
    ''' Run Now is off while there are unsaved edits. Once saving is disabled again, Run Now is
    ''' turned on only if the job has an ID; otherwise it keeps its current state.
    ''' </summary>
    Private Sub cmdSave_EnabledChanged(sender As Object, e As System.EventArgs) Handles cmdSave.EnabledChanged
        '-- disable the Run Now button
        If cmdSave.Enabled Then
            cmdRunNow.Enabled = False
        Else
            If lblID.Text <> "" Then
                cmdRunNow.Enabled = True
            End If
        End If

    End Sub

    Private Sub cmdPickDate1_Click(sender As Object, e As EventArgs) Handles cmdPickDate1.Click
        '-- float the calendar over
        Me.cmdPickDate2.BackColor = SystemColors.Control
        ' The button's BackColor doubles as the open/closed state, with Control meaning the
        ' calendar is hidden.
        If cmdPickDate1.BackColor = SystemColors.Control Then
            '-- show the calendar
            If IsDate(txtTaskStartDate.Text) Then
                ' SelectionStart is set only inside MinDate..MaxDate, because MonthCalendar throws
                ' for dates outside that range. Any other text leaves the calendar's selection
                ' unchanged.
                If CDate(txtTaskStartDate.Text) >= cal.MinDate And CDate(txtTaskStartDate.Text) <= cal.MaxDate Then
                    cal.SelectionStart = CDate(txtTaskStartDate.Text)
                End If
            End If
            cmdPickDate1.BackColor = SystemColors.Highlight
            pnlCalendar.Left = 3
            cal.Focus()
        Else
            cmdPickDate1.BackColor = SystemColors.Control
            ' Moving the panel off-screen hides it, the same way the form hides its other panels.
            pnlCalendar.Left = -1333
        End If

    End Sub
End Class
