' Shows and edits a shared appointment calendar in a DevExpress scheduler bound to SQL Server
' tables through cnLocal. Load only arms tmrGo, and its single tick does the setup: it loads
' statuses, labels and appointments, builds the adapter's write commands and fills the
' resource-layout list. It then applies the user's saved view, layout and grouping, and builds the
' status and superbill menus. Inserts, edits and deletes reported by the storage are saved as they
' happen, through adapterAppts or, for a repeating series, a direct DELETE, and each save ends
' with a full reload. Resources and their per-day work hours come from LoadResources, which the
' layout combo triggers; those tables then drive work-time shading, the create-time slot checks
' and superbill printing.
Imports System.ComponentModel
Imports DevExpress.XtraScheduler
Public Class frmSchedule

    ''' <summary>
    ''' Rows of the resources currently shown, reloaded by LoadResources; AllowAppointmentCreate
    ''' reads MAX_APPTS from it and mnuPrintSuperbillX_Click builds its resource list from its UIDs.
    ''' </summary>
    Dim tblResources As DataTable
    Dim tblAppointments As DataTable

    ''' <summary>
    ''' Holds the Appointments table the scheduler storage edits through bsAppts; adapterAppts
    ''' writes its pending changes back, and RefreshSchedule clears and refills this same DataSet so
    ''' the binding stays attached.
    ''' </summary>
    Dim dsAppts As DataSet
    Dim dsResources As DataSet

    Dim bsAppts As BindingSource
    Dim bsResources As BindingSource
    ''' <summary>
    ''' Selects every appointment row; its insert, update and delete commands come from a command
    ''' builder in tmrGo_Tick, so the save handlers depend on that tick having run.
    ''' </summary>
    Dim adapterAppts As System.Data.SqlClient.SqlDataAdapter
    Dim adapterResources As System.Data.SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Ctrl+C and Ctrl+X keep a copy of the first selected appointment here; setting one clears the
    ''' other, and Ctrl+V pastes whichever is set, the copied one first.
    ''' </summary>
    Dim apptCopied As Appointment
    Dim apptCut As Appointment
    Dim workTimes As TimeOfDayIntervalCollection
    ''' <summary>
    ''' Per-resource, per-weekday start and end times from RESOURCE_HOURS, read by
    ''' scheduleMain_QueryWorkTime; it stays Nothing until LoadResources first runs.
    ''' </summary>
    Dim tblWorkHours As DataTable
    ''' <summary>
    ''' Only the compatibility switch is set here; the database work waits for tmrGo's first tick.
    ''' </summary>
    Private Sub frmSchedule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SchedulerCompatibility.Base64XmlObjectSerialization = False

        tmrGo.Enabled = True
    End Sub

    Private Sub tmrGo_Tick(sender As Object, e As EventArgs) Handles tmrGo.Tick
        ' Disabled first so the setup below runs once, although the timer remains on the form.
        tmrGo.Enabled = False

        ' Statuses are loaded before the menus at the end, which build one Complete item per
        ' status index. Any read error in this method shows its message and leaves the whole
        ' setup, so later steps such as starting the refresh timer do not happen.
        Using statusTypes As New SqlClient.SqlCommand("SELECT * FROM Appointment_Status", cnLocal)
            Try
                SchedulerStorage1.Appointments.Statuses.Clear()

                Using rdrStatusTypes As SqlClient.SqlDataReader = statusTypes.ExecuteReader
                    While rdrStatusTypes.Read
                        ' StatusColor holds a color name for Color.FromName; each row's position
                        ' in the result becomes its status index.
                        SchedulerStorage1.Appointments.Statuses.Add(Color.FromName(rdrStatusTypes.Item("StatusColor").ToString), rdrStatusTypes.Item("DisplayName").ToString)
                    End While
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        Using apptTypes As New SqlClient.SqlCommand("SELECT * FROM Appointment_Types", cnLocal)
            Try
                SchedulerStorage1.Appointments.Labels.Clear()

                Using rdrApptTypes As SqlClient.SqlDataReader = apptTypes.ExecuteReader
                    While rdrApptTypes.Read
                        ' Each appointment type adds a label with its color name, display name and
                        ' menu caption, in row order.
                        SchedulerStorage1.Appointments.Labels.Add(Color.FromName(rdrApptTypes.Item("ApptColor").ToString), rdrApptTypes.Item("DisplayName").ToString, rdrApptTypes.Item("MenuCaption").ToString)
                    End While

                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        ' The DataSet and BindingSource are made once here; RefreshSchedule later refills this
        ' same DataSet rather than replacing it.
        dsAppts = New DataSet
        bsAppts = New BindingSource
        adapterAppts = New System.Data.SqlClient.SqlDataAdapter("SELECT * FROM Appointments", cnLocal)
        ' Hooked before the first Update, so every row the adapter writes passes through
        ' AdapterAppts_RowUpdated.
        AddHandler adapterAppts.RowUpdated, AddressOf AdapterAppts_RowUpdated
        adapterAppts.Fill(dsAppts, "Appointments")
        bsAppts.DataSource = dsAppts
        bsAppts.DataMember = "Appointments"
        bsAppts.Position = 0
        SchedulerStorage1.Appointments.DataSource = bsAppts

        ' The builder derives the three write commands from the SELECT * text; they are fetched
        ' now and kept on the adapter.
        Dim appBuilder As System.Data.SqlClient.SqlCommandBuilder = New System.Data.SqlClient.SqlCommandBuilder(adapterAppts)
        adapterAppts.InsertCommand = appBuilder.GetInsertCommand
        adapterAppts.DeleteCommand = appBuilder.GetDeleteCommand
        adapterAppts.UpdateCommand = appBuilder.GetUpdateCommand

        ' The layout list must exist before the saved RESOURCES value is checked against its
        ' items.
        loadResourceOptions()

        ' -1 and empty mean no saved value; each is applied below with its own fallback.
        Dim sDefaultResources As String = ""
        Dim iDefaultView As Int32 = -1
        Dim sDefaultGroupBy As String = ""
        Dim iDefaultGroupBy As Int32 = -1

        ' Each row of the user's SCHEDULE settings sets one value chosen by its SELECTION; if a
        ' SELECTION appears twice, the last row read wins.
        Using retrieveSettings As New SqlClient.SqlCommand("SELECT * FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA='SCHEDULE'", cnLocal)
            retrieveSettings.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            Try
                Using rdrSettings As SqlClient.SqlDataReader = retrieveSettings.ExecuteReader
                    If rdrSettings.HasRows = True Then
                        While rdrSettings.Read
                            Select Case rdrSettings.Item("SELECTION").ToString
                                Case "DEFAULT_VIEW"
                                    iDefaultView = CInt(rdrSettings.Item("INT_VALUE"))
                                Case "RESOURCES"
                                    ' A saved layout that is no longer in the combo is ignored,
                                    ' and All Resources is used instead.
                                    If cboShowResources.Items.Contains(rdrSettings.Item("STR_VALUE").ToString) Then
                                        sDefaultResources = rdrSettings.Item("STR_VALUE").ToString
                                    End If
                                Case "GROUP_BY"
                                    If IsNumeric(rdrSettings.Item("INT_VALUE")) Then
                                        iDefaultGroupBy = CInt(rdrSettings.Item("INT_VALUE"))
                                    End If
                            End Select
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        ' Setting SelectedIndex raises cboShowResources_SelectedIndexChanged, which rewrites the
        ' stored setting and calls LoadResources, so resources are loaded here.
        If sDefaultResources <> "" Then
            cboShowResources.SelectedIndex = cboShowResources.Items.IndexOf(sDefaultResources)
        Else
            cboShowResources.SelectedIndex = 0
        End If

        ' A saved view index is applied as stored; cboViewBy's handler then switches the view.
        If iDefaultView = -1 Then
            cboViewBy.SelectedIndex = 0
        Else
            cboViewBy.SelectedIndex = iDefaultView
        End If

        ' With no saved value the grouping is index 2, which cboGroupBy's handler maps to grouping
        ' by resource.
        If iDefaultGroupBy > -1 Then
            cboGroupBy.SelectedIndex = iDefaultGroupBy
        Else
            cboGroupBy.SelectedIndex = 2
        End If

        ' One menu item per status; its Tag holds the status index that mnuCompleteX_Click writes
        ' as StatusKey. With three statuses the items are mnuComplete_0 to mnuComplete_2.
        For i As Integer = 0 To SchedulerStorage1.Appointments.Statuses.Count - 1
            Dim mnuAddNewComplete As New ToolStripMenuItem
            mnuAddNewComplete.Name = "mnuComplete_" & i
            mnuAddNewComplete.Tag = i
            mnuAddNewComplete.Text = CType(SchedulerStorage1.Appointments.Statuses.GetByIndex(i), UserInterfaceObject).MenuCaption.ToString
            AddHandler mnuAddNewComplete.Click, AddressOf mnuCompleteX_Click
            mnuCompleteAppt.DropDownItems.Add(mnuAddNewComplete)
        Next

        ' The database part of the three-part table name is replaced with cnLocal's database, so
        ' the query follows whichever database the connection opened. Each superbill report gets
        ' one menu item whose Tag is its UID.
        Using cmdBottomMenus As New SqlClient.SqlCommand("SELECT [UID],[Name] FROM [PHOENIX].[dbo].[REPORT_HEADER] WHERE Availability = 'Superbills'".Replace("[PHOENIX]", "[" & cnLocal.Database & "]"), cnLocal)
            Try
                Using rdrBottomMenus As SqlClient.SqlDataReader = cmdBottomMenus.ExecuteReader
                    If rdrBottomMenus.HasRows Then
                        While rdrBottomMenus.Read
                            Dim mnuSuperbill As New ToolStripMenuItem
                            With mnuSuperbill
                                .Name = "Superbill" & rdrBottomMenus.Item(0)
                                .Size = New System.Drawing.Size(180, 22)
                                .Text = rdrBottomMenus.Item(1).ToString
                                .Tag = rdrBottomMenus.Item(0)
                            End With
                            AddHandler mnuSuperbill.Click, AddressOf mnuPrintSuperbillX_Click
                            mnuPrintSuperbills.DropDownItems.Add(mnuSuperbill)
                        End While
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        ' Opens the calendar on today.
        scheduleMain.Start = Today

        ' The refresh timer starts only once every step above has finished without error.
        tmrRefresh.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs after each row the adapter writes. Rows with errors (any status other than Continue)
    ''' and deletes pass through untouched.
    ''' </summary>
    Private Sub AdapterAppts_RowUpdated(sender As Object, e As System.Data.SqlClient.SqlRowUpdatedEventArgs)
        ' The generated insert command gives back no key, so the new identity is written into the
        ' row's UID. @@IDENTITY is the last identity made on this connection, the adapter's, so it
        ' is this insert's even when another user inserts an appointment at the same time. Later
        ' updates and deletes of that row then address the stored record.
        If e.Status = UpdateStatus.Continue AndAlso e.StatementType = StatementType.Insert Then
            Dim newApptUID As Integer = 0
            Using cmdNewApptID As New SqlClient.SqlCommand("SELECT @@IDENTITY", cnLocal)
                newApptUID = Convert.ToInt32(cmdNewApptID.ExecuteScalar)
            End Using
            e.Row("UID") = newApptUID
        Else
            ' After an update, Alarm_Time and Resources are recomputed for the updated row.
            If e.Status = UpdateStatus.Continue AndAlso e.StatementType = StatementType.Update Then
                ' Only rows with a stored key (UID above 0) are worked on; the values are read
                ' back from the database, not taken from the DataRow.
                Dim newApptUID As Integer = Convert.ToInt32(e.Row("UID"))
                If newApptUID > 0 Then
                    Dim sAlarmInfo As String = ""
                    Dim dStartTime As Date = Nothing
                    Dim dAlarmTime As Date = Nothing
                    Dim sResourceXML As String = ""

                    Dim sResourceList As String = " |"

                    Using getAlarmInfo As New SqlClient.SqlCommand("SELECT Reminder_Info, Appt_Start, Resources_XML FROM tblAppointments WHERE UID=@UID", cnLocal)
                        getAlarmInfo.Parameters.AddWithValue("@UID", newApptUID)
                        Try
                            Using rdrGetAlarmInfo As SqlClient.SqlDataReader = getAlarmInfo.ExecuteReader
                                rdrGetAlarmInfo.Read()

                                sAlarmInfo = rdrGetAlarmInfo.Item(0).ToString
                                dStartTime = CDate(rdrGetAlarmInfo.Item(1))
                                sResourceXML = rdrGetAlarmInfo.Item(2).ToString
                            End Using
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try
                    End Using

                    ' Both values must be set: an empty Reminder_Info or a start left at Nothing
                    ' (the minimum Date) gives no alarm. Example: Appt_Start 10:00 with "1 Hour"
                    ' gives an Alarm_Time of 9:00; reminder text matching no case also leaves no
                    ' alarm.
                    If sAlarmInfo <> "" And dStartTime <> Nothing Then
                        Select Case sAlarmInfo
                            Case "5 Minutes"
                                dAlarmTime = dStartTime.AddMinutes(-5)
                            Case "10 Minutes"
                                dAlarmTime = dStartTime.AddMinutes(-10)
                            Case "15 Minutes"
                                dAlarmTime = dStartTime.AddMinutes(-15)
                            Case "30 Minutes"
                                dAlarmTime = dStartTime.AddMinutes(-30)
                            Case "1 Hour"
                                dAlarmTime = dStartTime.AddMinutes(-60)
                            Case "2 Hours"
                                dAlarmTime = dStartTime.AddMinutes(-120)
                            Case "4 Hours"
                                dAlarmTime = dStartTime.AddMinutes(-240)
                            Case "1 Day"
                                dAlarmTime = dStartTime.AddDays(-1)
                            Case "1 Week"
                                dAlarmTime = dStartTime.AddDays(-7)
                        End Select
                    End If
                    ' Each Value="..." attribute in the resource XML adds its text to a pipe list.
                    ' Example: XML holding Value="3" then Value="7" becomes " |3|7| ", and XML
                    ' with no Value= gives " | ". The bracketing pipes put every ID between two
                    ' pipes.
                    Dim iValueSearch As Int32 = sResourceXML.IndexOf("Value=")
                    Dim iEndString As Int32
                    Do Until iValueSearch = -1
                        ' At least two characters must follow the opening quote; otherwise
                        ' scanning stops.
                        If sResourceXML.Length > iValueSearch + 8 Then
                            ' Skipping 7 characters passes Value= and its opening quote; the next
                            ' quote ends the ID, and the rest of the text is searched again.
                            sResourceXML = sResourceXML.Substring(iValueSearch + 7)
                            iEndString = sResourceXML.IndexOf(Chr(34))
                            sResourceList = sResourceList & sResourceXML.Substring(0, iEndString) & "|"
                        Else
                            Exit Do
                        End If

                        iValueSearch = sResourceXML.IndexOf("Value=")
                    Loop
                    sResourceList = sResourceList & " "

                    Using updateInfo As New SqlClient.SqlCommand("UPDATE tblAppointments SET Alarm_Time=@Alarm, Resources=@Resources WHERE UID=@UID", cnLocal)
                        updateInfo.Parameters.AddWithValue("@UID", newApptUID)
                        ' An alarm that was never set still equals Nothing and is stored as NULL.
                        If dAlarmTime = Nothing Then
                            updateInfo.Parameters.AddWithValue("@Alarm", DBNull.Value)
                        Else
                            updateInfo.Parameters.AddWithValue("@Alarm", dAlarmTime)
                        End If
                        updateInfo.Parameters.AddWithValue("@Resources", sResourceList)

                        Try
                            updateInfo.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                End If
            End If
        End If
    End Sub

    ' SelectedIndexChanged: Mono's ToolStripComboBox raises no Click (it also applies the default view at Load).
    Private Sub cboViewBy_Click(sender As Object, e As EventArgs) Handles cboViewBy.Click, cboViewBy.SelectedIndexChanged

        ' Index -1 (no selection) leaves the view as it is. Indexes 3 and 4 both show the month
        ' view, with and without weekends.
        If cboViewBy.SelectedIndex > -1 Then
            Select Case cboViewBy.SelectedIndex
                Case 0
                    scheduleMain.ActiveViewType = SchedulerViewType.Day
                Case 1
                    scheduleMain.ActiveViewType = SchedulerViewType.Week
                Case 2
                    scheduleMain.ActiveViewType = SchedulerViewType.WorkWeek
                Case 3
                    scheduleMain.Views.MonthView.ShowWeekend = True
                    scheduleMain.ActiveViewType = SchedulerViewType.Month
                Case 4
                    scheduleMain.Views.MonthView.ShowWeekend = False
                    scheduleMain.ActiveViewType = SchedulerViewType.Month
                Case Else
                    scheduleMain.ActiveViewType = SchedulerViewType.Day
            End Select
        End If

    End Sub

    Private Sub cboGroupBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGroupBy.SelectedIndexChanged

        ' Index 2 groups by resource and 1 by date; any other index, including 0 and -1, turns
        ' grouping off.
        Select Case cboGroupBy.SelectedIndex
            Case 2
                scheduleMain.GroupType = SchedulerGroupType.Resource
            Case 1
                scheduleMain.GroupType = SchedulerGroupType.Date
            Case Else
                scheduleMain.GroupType = SchedulerGroupType.None
        End Select

    End Sub

    ''' <summary>
    ''' Escape closes the form; Ctrl+C, Ctrl+X and Ctrl+V copy, cut and paste the first selected
    ''' appointment; Insert opens the details form.
    ''' </summary>
    Private Sub frmSchedule_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.C
                If e.Control = True Then
                    If scheduleMain.SelectedAppointments.Count > 0 Then
                        ' A copy is kept, so later edits to the original do not change what is
                        ' pasted; Ctrl+C with nothing selected empties the clipboard.
                        apptCopied = scheduleMain.SelectedAppointments(0).Copy
                        apptCut = Nothing
                    Else
                        apptCopied = Nothing
                    End If
                End If
            Case Keys.X
                If e.Control = True Then
                    If scheduleMain.SelectedAppointments.Count > 0 Then
                        apptCut = scheduleMain.SelectedAppointments(0).Copy
                        ' Removing it from the storage raises AppointmentsDeleted, so
                        ' OnApptDeleted saves the cut at once.
                        SchedulerStorage1.Appointments.Remove(scheduleMain.SelectedAppointments(0))
                        apptCopied = Nothing
                    Else
                        apptCut = Nothing
                    End If
                End If

            Case Keys.V
                ' Like Ctrl+C and Ctrl+X, only Ctrl+V pastes: a plain V typed on the form does not.
                If e.Control = False Then Exit Select
                If Not apptCopied Is Nothing Then
                    ' The pasted start keeps the original time of day on the selected slot's date.
                    ' Example: a 14:30 appointment pasted onto a slot on another day starts at
                    ' 14:30 on that day. Adding raises AppointmentsInserted, which saves it.
                    apptCopied.Start = CDate(scheduleMain.SelectedInterval.Start.ToShortDateString & " " & apptCopied.Start.ToShortTimeString)
                    SchedulerStorage1.Appointments.Add(apptCopied)
                Else
                    If Not apptCut Is Nothing Then
                        apptCut.Start = CDate(scheduleMain.SelectedInterval.Start.ToShortDateString & " " & apptCut.Start.ToShortTimeString)
                        SchedulerStorage1.Appointments.Add(apptCut)
                    End If
                End If

            Case Keys.Insert
                ' gloApptUID -1 with gloAppt set hands the details form an appointment object
                ' rather than a stored UID; a new appointment takes the selected resource and
                ' interval.
                gloApptUID = -1

                If scheduleMain.SelectedAppointments.Count > 0 Then
                    gloAppt = scheduleMain.SelectedAppointments(0)
                Else
                    gloAppt = scheduleMain.DataStorage.CreateAppointment(AppointmentType.Normal)
                    gloAppt.ResourceId = scheduleMain.SelectedResource.Id
                    gloAppt.Start = scheduleMain.SelectedInterval.Start
                    gloAppt.End = scheduleMain.SelectedInterval.End

                End If

                ' When the details form is already open, a new instance is shown and the open
                ' default instance is closed, instead of reusing it.
                If FormIsLoaded(frmApptDetails) = True Then
                    Dim temp As New frmApptDetails
                    temp.Show()
                    frmApptDetails.Close()
                Else
                    frmApptDetails.Show()
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Replaces the scheduler's own edit form. A numeric UID means a stored row, passed by key; a
    ''' new appointment has no UID yet and is passed as the object itself.
    ''' </summary>
    Private Sub scheduleMain_EditAppointmentFormShowing(sender As Object, e As AppointmentFormEventArgs) Handles scheduleMain.EditAppointmentFormShowing
        Dim sApptUIDCheck As String = CStr(e.Appointment.GetValue(SchedulerStorage1, "UID"))
        If IsNumeric(sApptUIDCheck) Then
            gloApptUID = CLng(sApptUIDCheck)
            gloAppt = Nothing
        Else
            gloApptUID = -1
            gloAppt = e.Appointment
        End If

        If FormIsLoaded(frmApptDetails) = True Then
            Dim temp As New frmApptDetails
            temp.Show()
            frmApptDetails.Close()
        Else
            frmApptDetails.Show()

        End If

        ' Handled stops the scheduler from showing its built-in form.
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Clear drops every row, pending changes included, before refilling from the database; the
    ''' storage then re-reads the same DataSet through bsAppts.
    ''' </summary>
    Public Sub RefreshSchedule()
        dsAppts.Clear()
        adapterAppts.Fill(dsAppts, "Appointments")

        SchedulerStorage1.RefreshData()

        scheduleMain.Refresh()

    End Sub

    ''' <summary>
    ''' Runs after the storage has removed an appointment. The first selected appointment is taken
    ''' as the deleted one; when it belongs to a series (Repeating_ID above 0), the user chooses how
    ''' much of the series to delete.
    ''' </summary>
    Private Sub OnApptDeleted(sender As Object, e As PersistentObjectsEventArgs) Handles SchedulerStorage1.AppointmentsDeleted
        Dim sSQL As String = ""
        Dim oRepeatingID As Object = Nothing
        Dim dRepeatStart As Date = Nothing

        If scheduleMain.SelectedAppointments.Count > 0 Then
            If scheduleMain.SelectedAppointments(0).CustomFields.Item("Repeating_ID") IsNot DBNull.Value Then
                If scheduleMain.SelectedAppointments(0).CustomFields.Item("Repeating_ID") > 0 Then
                    If frmEditRepeatingAppt.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                        ' The storage has already dropped the row: reloading brings it back, so a
                        ' later save does not send the cancelled delete.
                        RefreshSchedule()
                        Exit Sub
                    Else
                        ' gloLookupResult holds the choice made in frmEditRepeatingAppt. "Future"
                        ' deletes from midnight of the chosen occurrence's day, so one at 14:00
                        ' removes that day's occurrences and every later one. Any other value
                        ' leaves sSQL empty, so only this occurrence is deleted, through the
                        ' adapter below.
                        Select Case gloLookupResult
                            Case "All"
                                oRepeatingID = scheduleMain.SelectedAppointments(0).CustomFields.Item("Repeating_ID")
                                sSQL = "Delete from Appointments WHERE Repeating_ID=@REPEATING_ID;" & vbCrLf
                            Case "Future"
                                oRepeatingID = scheduleMain.SelectedAppointments(0).CustomFields.Item("Repeating_ID")
                                dRepeatStart = scheduleMain.SelectedAppointments(0).Start.Date
                                sSQL = "Delete from Appointments WHERE Repeating_ID=@REPEATING_ID AND Appt_Start >= @APPT_START;" & vbCrLf
                        End Select
                    End If
                End If
            End If
        End If

        If sSQL <> "" Then
            Using sqlDeleteRepeatedAppts As New SqlClient.SqlCommand(sSQL, cnLocal)
                ' @APPT_START is added in both cases; the "All" statement does not use it.
                sqlDeleteRepeatedAppts.Parameters.AddWithValue("@REPEATING_ID", oRepeatingID)
                sqlDeleteRepeatedAppts.Parameters.AddWithValue("@APPT_START", dRepeatStart)
                Try
                    sqlDeleteRepeatedAppts.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
            ' The direct delete bypasses the adapter, so reloading both shows the result and
            ' discards the storage's own pending delete.
            RefreshSchedule()
        Else
            Try
                ' A delete outside a series is sent by the adapter, then accepted and reloaded; if
                ' it fails, the row stays pending in the DataSet until the next refresh clears it.
                adapterAppts.Update(dsAppts.Tables("Appointments"))
                dsAppts.AcceptChanges()
                RefreshSchedule()
            Catch ex As Exception
                MsgBox("We couldn't save your change. Please refresh the schedule and try again!" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Couldn't save appointment")
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Inserts and edits are saved one event at a time: Update sends the pending rows,
    ''' AcceptChanges marks them stored, and the reload brings back the rows as the database now
    ''' holds them.
    ''' </summary>
    Private Sub OnApptChangedInsertedDeleted(sender As Object, e As PersistentObjectsEventArgs) Handles SchedulerStorage1.AppointmentsChanged, SchedulerStorage1.AppointmentsInserted
        Try
            adapterAppts.Update(dsAppts.Tables("Appointments"))
            dsAppts.AcceptChanges()
            RefreshSchedule()
        Catch ex As Exception
            MsgBox("We couldn't save your change. Please refresh the schedule and try again!" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Couldn't save appointment")
        End Try
    End Sub

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        RefreshSchedule()
    End Sub

    ''' <summary>
    ''' APPT_COLOR holds a color name; an empty or NULL value keeps the default background.
    ''' </summary>
    Private Sub scheduleMain_AppointmentViewInfoCustomizing(sender As Object, e As AppointmentViewInfoCustomizingEventArgs) Handles scheduleMain.AppointmentViewInfoCustomizing
        If Convert.ToString(e.ViewInfo.Appointment.CustomFields.Item("APPT_COLOR")) <> "" Then
            Dim sColor As String = CStr(e.ViewInfo.Appointment.CustomFields.Item("APPT_COLOR"))
            e.ViewInfo.Appearance.BackColor = Color.FromName(sColor)
        End If

    End Sub

    ''' <summary>
    ''' ELIGIBILITY_FLAG adds one icon: 0 a red cross, 1 a caution sign, 2 a green check; -1, other
    ''' numbers and non-numeric values add none.
    ''' </summary>
    Private Sub scheduleMain_InitAppointmentImages(sender As Object, e As AppointmentImagesEventArgs) Handles scheduleMain.InitAppointmentImages
        'Check Eligibility Flag so we can add an image or not
        If IsNumeric(e.ViewInfo.Appointment.CustomFields.Item("ELIGIBILITY_FLAG")) Then
            Select Case e.ViewInfo.Appointment.CustomFields.Item("ELIGIBILITY_FLAG")
                Case -1
                    'Do nothing.
                Case 0
                    Dim imgInfo As New DevExpress.XtraScheduler.Drawing.AppointmentImageInfo
                    imgInfo.Image = My.Resources.Resources.redx
                    e.ImageInfoList.Add(imgInfo)
                Case 1
                    Dim imgInfo As New DevExpress.XtraScheduler.Drawing.AppointmentImageInfo
                    imgInfo.Image = My.Resources.Resources.caution
                    e.ImageInfoList.Add(imgInfo)
                Case 2
                    Dim imgInfo As New DevExpress.XtraScheduler.Drawing.AppointmentImageInfo
                    imgInfo.Image = My.Resources.Resources.green_check
                    e.ImageInfoList.Add(imgInfo)
            End Select
        End If

    End Sub

    Private Sub scheduleMain_CustomizeAppointmentFlyout(sender As Object, e As CustomizeAppointmentFlyoutEventArgs) Handles scheduleMain.CustomizeAppointmentFlyout

        ' Hides the reminder line in the appointment flyout.
        e.ShowReminder = False

    End Sub

    ''' <summary>
    ''' Index 0 (All Resources) removes the stored layout, the last item opens frmCustomizeResources
    ''' without storing anything, and any other item replaces the stored layout with its name.
    ''' Resources reload in every case.
    ''' </summary>
    Private Sub cboShowResources_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowResources.SelectedIndexChanged
        If cboShowResources.SelectedIndex = 0 Then
            Using setUserSetting As New SqlClient.SqlCommand("DELETE FROM [USER_SETTINGS] WHERE AREA='SCHEDULE' AND SELECTION='RESOURCES' AND USER_CODE = @USER", cnLocal)
                setUserSetting.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
                Try
                    setUserSetting.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        Else
            If cboShowResources.SelectedIndex = cboShowResources.Items.Count - 1 Then
                frmCustomizeResources.Show()
            Else
                ' The delete and insert run in one batch, so this code leaves at most one
                ' RESOURCES row for the user. @USER and @USER2 carry the same user.
                Dim sql As String = "DELETE FROM [USER_SETTINGS] WHERE AREA='SCHEDULE' AND SELECTION='RESOURCES' AND USER_CODE = @USER;" & vbCrLf
                sql = sql & "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[STR_VALUE]) VALUES (@USER2, 'SCHEDULE', 'RESOURCES', @LAYOUTNAME)"
                Using setUserSetting As New SqlClient.SqlCommand(sql, cnLocal)
                    setUserSetting.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
                    setUserSetting.Parameters.AddWithValue("@USER2", frmMain2.lblCurrentUser.Text)
                    setUserSetting.Parameters.AddWithValue("@LAYOUTNAME", cboShowResources.Text)
                    Try
                        setUserSetting.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
        End If
        LoadResources()

    End Sub

    ''' <summary>
    ''' Rebuilds the layout combo as All Resources, then each distinct layout name, then Add New
    ''' Custom Layout; the first and last positions are what cboShowResources_SelectedIndexChanged
    ''' tests. A given name found in the list is selected, which fires that handler.
    ''' </summary>
    Public Sub loadResourceOptions(Optional ByVal sChooseThisOne As String = "")
        cboShowResources.Items.Clear()

        cboShowResources.Items.Add("All Resources")
        Using cmdLoadOptions As New SqlClient.SqlCommand("SELECT DISTINCT (LAYOUT_NAME) FROM RESOURCE_LAYOUTS", cnLocal)
            Try
                Using rdrLoadOptions As SqlClient.SqlDataReader = cmdLoadOptions.ExecuteReader
                    While rdrLoadOptions.Read
                        cboShowResources.Items.Add(rdrLoadOptions.Item(0).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        cboShowResources.Items.Add("Add New Custom Layout")

        If sChooseThisOne <> "" Then
            If cboShowResources.Items.Contains(sChooseThisOne) Then
                cboShowResources.SelectedIndex = cboShowResources.Items.IndexOf(sChooseThisOne)
            End If
        End If

    End Sub

    Public Sub LoadResources()
        Dim resourceSQL As String = ""
        Dim hourSQL As String = ""
        Dim iDefaultStartHour As TimeSpan = TimeSpan.FromHours(8)
        Dim iDefaultEndHour As TimeSpan = TimeSpan.FromHours(16)

        tblResources = New DataTable
        dsResources = New DataSet
        bsResources = New BindingSource
        If cboShowResources.SelectedIndex = 0 Then
            resourceSQL = "Select * from Resources"
            ' Hours are ordered by resource, weekday and start time, and QueryWorkTime adds them
            ' in that order.
            hourSQL = "SELECT UID, RESOURCEID, DAY, CAST(START_TIME AS TIME) AS START_TIME, CAST(END_TIME AS TIME) AS END_TIME FROM RESOURCE_HOURS ORDER BY RESOURCEID, DAY, CAST([START_TIME] as TIME)"
        Else
            resourceSQL = "SELECT Resources.* FROM RESOURCE_LAYOUTS RIGHT OUTER JOIN Resources ON RESOURCE_LAYOUTS.ResourceID = Resources.UID WHERE LAYOUT_NAME=@LAYOUTNAME ORDER BY Resource_Order"
            hourSQL = "SELECT UID, RESOURCEID, DAY, CAST(START_TIME AS TIME) AS START_TIME, CAST(END_TIME AS TIME) AS END_TIME FROM RESOURCE_HOURS WHERE RESOURCEID IN (SELECT RESOURCEID FROM RESOURCE_LAYOUTS WHERE LAYOUT_NAME=@LAYOUTNAME) ORDER BY RESOURCEID, DAY, CAST([START_TIME] as TIME)"
        End If
        adapterResources = New SqlClient.SqlDataAdapter(resourceSQL, cnLocal)
        adapterResources.SelectCommand.Parameters.AddWithValue("@LAYOUTNAME", cboShowResources.Text)

        ' The storage's resources come from this DataSet; tblResources below is a separate load of
        ' the same query, read by the slot checks and by superbill printing.
        adapterResources.Fill(dsResources, "Resources")
        bsResources.DataSource = dsResources
        bsResources.DataMember = "Resources"
        bsResources.Position = 0
        SchedulerStorage1.Resources.DataSource = bsResources

        tblWorkHours = New DataTable
        Using cmdGetResourceOperatingHours As New SqlClient.SqlCommand(hourSQL, cnLocal)
            cmdGetResourceOperatingHours.Parameters.AddWithValue("@LAYOUTNAME", cboShowResources.Text)
            Try
                Using rdrGetResourceOperatingHours As SqlClient.SqlDataReader = cmdGetResourceOperatingHours.ExecuteReader
                    tblWorkHours.Load(rdrGetResourceOperatingHours)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        Using cmd As New SqlClient.SqlCommand(resourceSQL, cnLocal)
            cmd.Parameters.AddWithValue("@LAYOUTNAME", cboShowResources.Text)
            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader

                    tblResources.Load(rdr)

                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub
    Private Sub mnuScheduleFollowup_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub gridApptsContextMenu_Opening(sender As Object, e As CancelEventArgs) Handles gridApptsContextMenu.Opening
        ' The menu belongs to an appointment: a right-click on an empty slot shows none.
        e.Cancel = scheduleMain.SelectedAppointments.Count = 0
    End Sub

    Private Sub mnuCompleteX_Click(sender As Object, e As EventArgs)
        ' The sender's Tag is the status's index, the key the storage maps to STATUS: the changed
        ' appointment raises AppointmentsChanged, which saves it.
        scheduleMain.SelectedAppointments(0).StatusKey = sender.Tag
    End Sub

    Private Sub mnuOpenPatient_Click(sender As Object, e As EventArgs) Handles mnuOpenPatient.Click
        ' The first selected appointment's PTID opens that patient's form inside the main MDI
        ' window; the Opening handler makes sure an appointment is selected.
        Dim frmPat As New frmPatient(CInt(scheduleMain.SelectedAppointments(0).GetValue(SchedulerStorage1, "PTID")), Me, Nothing, Nothing)
        frmPat.MdiParent = frmMain2
        frmPat.Show()
    End Sub

    Private Sub mnuEditAppt_Click(sender As Object, e As EventArgs) Handles mnuEditAppt.Click
        ' Passes the stored UID, with gloAppt cleared, to the shared details form.
        gloApptUID = CLng(scheduleMain.SelectedAppointments(0).GetValue(SchedulerStorage1, "UID"))
        gloAppt = Nothing
        frmApptDetails.Show()
    End Sub

    Private Sub mnuCheckEligibility_Click(sender As Object, e As EventArgs) Handles mnuCheckEligibility.Click
        Dim frmElig As New frmEligibility(CInt(scheduleMain.SelectedAppointments(0).GetValue(SchedulerStorage1, "PTID")), Me, -1)
        frmElig.MdiParent = frmMain2
        frmElig.Show()
    End Sub

    Private Sub cmdPrint_ButtonClick(sender As Object, e As EventArgs) Handles cmdPrint.ButtonClick
        scheduleMain.ShowPrintPreview()
    End Sub

    ''' <summary>
    ''' Asks before creating an appointment in a slot outside the day view's work time, or in a slot
    ''' that already holds the resource's MAX_APPTS appointments; OK lets the creation go ahead and
    ''' anything else blocks it.
    ''' </summary>
    Private Sub scheduleMain_AllowAppointmentCreate(sender As Object, e As AppointmentOperationEventArgs) Handles scheduleMain.AllowAppointmentCreate
        Dim iOverCount As Int32 = CheckValidInterval()
        Dim iMaxCount As Int32 = -1
        If tblResources.Rows.Count > 0 Then
            ' Finds MAX_APPTS for the selected resource; NULL or non-numeric values leave -1,
            ' which turns the count check off.
            For i = 0 To tblResources.Rows.Count - 1
                If tblResources.Rows(i).Item("UID") = scheduleMain.SelectedResource.Id Then
                    If IsDBNull(tblResources.Rows(i).Item("MAX_APPTS")) = False Then
                        If IsNumeric(tblResources.Rows(i).Item("MAX_APPTS")) Then
                            iMaxCount = tblResources.Rows(i).Item("MAX_APPTS")
                        End If
                    End If
                End If
            Next
        End If

        ' Outside work time takes precedence, and the count check is then skipped.
        If iOverCount = -1 Then
            Dim outOfBounds As New frmRestrictedAppointment
            outOfBounds.InitializeValues("You are attempting to schedule an appointment outside of the normal work hours for this resource")
            If outOfBounds.ShowDialog <> DialogResult.OK Then
                e.Allow = False
            End If
        Else
            If iMaxCount > 0 Then
                ' With MAX_APPTS 3, the prompt appears once three appointments already lie in the
                ' selected slot.
                If iMaxCount <= iOverCount Then
                    Dim outOfBounds As New frmRestrictedAppointment
                    outOfBounds.InitializeValues("This resource allows up to " & iMaxCount & " appointments per time slot. This would be appointment number " & (iOverCount + 1))
                    If outOfBounds.ShowDialog <> DialogResult.OK Then
                        e.Allow = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub mnuPrintSuperbillX_Click(sender As Object, e As EventArgs)
        ' Builds a comma list of the shown resource UIDs. Example: UIDs 3, 7 and 9 give ",3,7,9",
        ' trimmed to "3,7,9"; no rows leave it empty.
        Dim sResources As String = ""
        For Each tblRow As DataRow In tblResources.Rows
            sResources = sResources & "," & tblRow.Item("UID")
        Next
        If sResources.Length > 1 Then
            sResources = sResources.Substring(1)
        End If

        ' The report UID comes from the clicked item's Tag; the date is the navigator's selected
        ' date.
        Dim print As New frmPrintSuperbills(DateNavigator1.DateTime, sender.tag, sResources, "", Me)

        print.MdiParent = frmMain2
        print.Show()
    End Sub
    ''' <summary>
    ''' Adds one work-time interval for each RESOURCE_HOURS row that matches the resource and
    ''' weekday, so a day with two rows shows two separate working spans. Example: rows 8:00-12:00
    ''' and 13:00-17:00 with DAY 1 mark Monday mornings and afternoons.
    ''' </summary>
    Private Sub scheduleMain_QueryWorkTime(sender As Object, e As QueryWorkTimeEventArgs) Handles scheduleMain.QueryWorkTime
        'The following items are things we can use to narrow down an interval
        'e.Resource.Id = the resource's Uinque ID, i.e. Resources.UID and the Id the appointments are tagged with.
        'e.Interval.Start.DayOfWeek TypeName of Integer, 0 = Sunday, 1 = Monday, ... 6 = Saturday
        Dim iDayOfWeek As Int32 = e.Interval.Start.DayOfWeek
        ' With no specific resource, or before any hours are loaded, nothing is added.
        If e.Resource.Id.Equals(DevExpress.XtraScheduler.EmptyResourceId.Id) Or tblWorkHours Is Nothing Then
            Exit Sub
        End If

        For Each row As DataRow In tblWorkHours.Rows
            If row.Item("RESOURCEID") = e.Resource.Id And CInt(e.Interval.Start.DayOfWeek) = row.Item("DAY") Then
                e.WorkTimes.Add(New TimeOfDayInterval(row.Item("START_TIME"), row.Item("END_TIME")))
            End If
        Next
    End Sub
    Private Sub scheduleMain_Click(sender As Object, e As EventArgs) Handles scheduleMain.Click

    End Sub
    ''' <summary>
    ''' Returns -1 when the selected slot is not wholly inside the day view's work time, otherwise
    ''' the number of the selected resource's appointments that overlap it. The work time here is
    ''' the day view's single setting, not the per-resource hours. Example: with work time
    ''' 8:00-17:00, a 16:30-17:00 slot is counted, while 17:00-17:30 returns -1.
    ''' </summary>
    Public Function CheckValidInterval() As Int32
        Dim apps As AppointmentBaseCollection = scheduleMain.ActiveView.GetAppointments()
        Dim resourceId As Object = scheduleMain.SelectedResource.Id
        Dim currentInterval As Object = scheduleMain.SelectedInterval
        Dim visibleInterval As Date = currentInterval.Start.Date
        Dim timeStart As Date = visibleInterval.Add(scheduleMain.DayView.WorkTime.Start)
        Dim timeEnd As Date = visibleInterval.Add(scheduleMain.DayView.WorkTime.End)
        Dim workTimeInterval As Object = New TimeInterval(timeStart, timeEnd)

        Dim isWorkTime As Object = workTimeInterval.Contains(currentInterval)
        If Not isWorkTime Then
            Return -1
        Else
            ' The count covers every appointment of the selected resource that overlaps the
            ' selected slot. Only appointments in the active view are considered.
            Dim selectedApps As List(Of Appointment) = apps.Where(Function(appt) appt.ResourceIds.Contains(resourceId) AndAlso appt.Start < currentInterval.[End] AndAlso appt.[End] > currentInterval.Start).ToList()
            ' The overlap is strict: for a 9:00-9:30 slot, an appointment from 8:30 to 9:00 is not
            ' counted, while one from 9:15 to 9:45 is.
            Return selectedApps.Count
        End If
    End Function

End Class
