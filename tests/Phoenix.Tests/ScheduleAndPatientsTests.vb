Imports System.Data.SqlClient
Imports System.Reflection
Imports Phoenix

''' <summary>
''' The Schedule page (Schedule, Resources, Appointment Types, Appointment Status Codes) and the
''' first jobs of the Patients page, each started from its ribbon item (MainWindow.ClickItem).
''' </summary>
Public Class ScheduleAndPatientsTests

    Private Shared Function Scalar(sSQL As String, ParamArray aValues() As Object) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            For i As Integer = 0 To aValues.Length - 1
                cmd.Parameters.AddWithValue("@P" & i, aValues(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Sub WaitFor(fDone As Func(Of Boolean))
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do Until fDone() OrElse Now > dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(fDone())
    End Sub

    ''' <summary>Opens the schedule from the ribbon and waits for its one-time load to finish.</summary>
    Private Shared Function OpenSchedule() As frmSchedule
        Dim frm As frmSchedule = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdSchedule)
        If frm Is Nothing Then frm = Global.Phoenix.My.MyProject.Forms.frmSchedule
        WaitFor(Function() frm.tmrRefresh.Enabled)
        Return frm
    End Function

    ''' <summary>A mouse event on the scheduler at the middle of the day column's slot for dteTime.</summary>
    Private Shared Sub MouseOnSlot(frm As frmSchedule, sEvent As String, dteTime As Date)
        Dim iRow As Integer = CInt((dteTime.TimeOfDay - frm.scheduleMain.DayView.VisibleTime.Start).Ticks \ frm.scheduleMain.DayView.TimeScale.Ticks)
        Dim e As New MouseEventArgs(MouseButtons.Left, 2, 100, 36 + iRow * 22 + 11, 0)
        GetType(Control).GetMethod(sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.scheduleMain, {e})
    End Sub

    ''' <summary>
    ''' The schedule shows an appointment already stored for today; a double click on an empty
    ''' slot opens the appointment details with that time, and Save stores it for the chosen
    ''' patient and shows it beside the first.
    ''' </summary>
    <Fact>
    Public Sub ScheduleShowsStoredAppointmentAndSavesOneMadeOnScreen()
        TestDatabase.GrantAllRights()
        Dim iPtUID As Integer = SetupThroughScreens.MakePatient("Planner", "Pat", New Date(1970, 5, 6), 1, "", "", "", "")
        ' the appointment stored before: made at 10:00 on the schedule, which is then closed
        Dim frm As frmSchedule = OpenSchedule()
        MouseOnSlot(frm, "OnMouseDown", Today.AddHours(10))
        MouseOnSlot(frm, "OnMouseDoubleClick", Today.AddHours(10))
        Dim frmStored As frmApptDetails = Application.OpenForms.OfType(Of frmApptDetails).Single()
        frmStored.cboPatient.SelectedValue = iPtUID
        frmStored.cmdSave.PerformClick()
        frm.Close()
        Dim sStored As String = CStr(Scalar("SELECT APPT_FOR FROM APPOINTMENTS WHERE PTID=@P0 AND APPT_START=@P1", iPtUID, Today.AddHours(10)))

        frm = OpenSchedule()
        Assert.Contains(sStored, frm.scheduleMain.ActiveView.GetAppointments().Select(Function(a) a.Subject))

        MouseOnSlot(frm, "OnMouseDown", Today.AddHours(9))
        MouseOnSlot(frm, "OnMouseDoubleClick", Today.AddHours(9))
        Dim frmAppt As frmApptDetails = Application.OpenForms.OfType(Of frmApptDetails).Single()
        Assert.Equal(Today.AddHours(9), frmAppt.dtpStart.Value)
        frmAppt.cboPatient.SelectedValue = iPtUID
        frmAppt.cmdSave.PerformClick()

        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM APPOINTMENTS WHERE PTID=@P0 AND APPT_START=@P1", iPtUID, Today.AddHours(9))))
        Assert.Contains(Today.AddHours(9), frm.scheduleMain.ActiveView.GetAppointments().Select(Function(a) a.Start))
        frm.Close()
    End Sub

    ''' <summary>
    ''' A resource, an appointment type and a status saved on their own forms are read by the
    ''' schedule: the resource as a column, the type as a label and the status as a status, with
    ''' the colours named on the forms.
    ''' </summary>
    <Fact>
    Public Sub CodesSavedOnTheirFormsReachTheSchedule()
        TestDatabase.GrantAllRights()
        Dim fm As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        ScheduleJobsTests.AddRowOnGrid(fm.cmdResources, "RESOURCE_NAME", "Room Codes")
        ScheduleJobsTests.AddRowOnGrid(fm.cmdAppointmentTypes, "DISPLAYNAME", "Consult Codes", "MenuCaption", "Consult", "ApptColor", "Red")
        ScheduleJobsTests.AddRowOnGrid(fm.cmdApptStatusCodes, "DisplayName", "Arrived Codes", "StatusColor", "Green")

        Dim frm As frmSchedule = OpenSchedule()
        Assert.Contains("Room Codes", frm.SchedulerStorage1.Resources.Items.Select(Function(r) r.Caption))
        Assert.Contains(frm.SchedulerStorage1.Appointments.Labels, Function(l) l.DisplayName = "Consult Codes" AndAlso l.Color = Drawing.Color.Red)
        Assert.Contains(frm.SchedulerStorage1.Appointments.Statuses, Function(l) l.DisplayName = "Arrived Codes" AndAlso l.Color = Drawing.Color.Green)
        frm.Close()
    End Sub

End Class
