Imports System.Reflection
Imports Phoenix

''' <summary>
''' The schedule's jobs as the program joins them: resources and appointment types added on their
''' grid (frmTableGrid, from the ribbon), appointments made, moved and reopened on frmSchedule's
''' scheduler and frmApptDetails, and the scheduler's appointment menu.
''' </summary>
Public Class ScheduleJobsTests

    Private Shared Sub WaitFor(fDone As Func(Of Boolean))
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do Until fDone() OrElse Now > dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(fDone())
    End Sub

    ''' <summary>Types one row into the new row of a code table's grid opened from the ribbon, saves it, and returns the grid's rows after the save.</summary>
    Friend Shared Function AddRowOnGrid(oItem As DevExpress.XtraBars.BarItem, ParamArray aColumnValues() As Object) As Integer
        Using frm As frmTableGrid = MainWindow.ClickItem(oItem)
            Dim iRow As Integer = frm.flxData.NewRowIndex
            For i As Integer = 0 To aColumnValues.Length - 1 Step 2
                TypeInCell(frm, iRow, aColumnValues(i), aColumnValues(i + 1), Keys.Tab)
            Next
            frm.cmdSave.PerformClick()
            Return frm.flxData.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
        End Using
    End Function

    ''' <summary>The cell made current, sText typed into it, then the key (Keys.None: none).</summary>
    Private Shared Sub TypeInCell(frm As frmTableGrid, iRow As Integer, sColumn As String, sText As String, eKey As Keys)
        frm.flxData.CurrentCell = frm.flxData.Rows(iRow).Cells(sColumn)
        frm.flxData.BeginEdit(True)
        frm.flxData.EditingControl.Text = sText
        If eKey <> Keys.None Then GetType(DataGridView).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.flxData, {eKey})
    End Sub

    ''' <summary>A patient of its own, added on Patients.</summary>
    Private Shared Function NewPatient(sLastName As String) As Integer
        Return SetupThroughScreens.MakePatient(sLastName, "Pat", New Date(1970, 5, 6), 1, "", "", "", "")
    End Function

    Private Shared Function OpenSchedule() As frmSchedule
        ' A schedule left open by a failed test would keep the resources it read then.
        For Each frmOld As frmSchedule In Application.OpenForms.OfType(Of frmSchedule).ToList() : frmOld.Close() : Next
        Dim frm As frmSchedule = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdSchedule)
        If frm Is Nothing Then frm = Global.Phoenix.My.MyProject.Forms.frmSchedule
        WaitFor(Function() frm.tmrRefresh.Enabled)
        Return frm
    End Function

    ''' <summary>A mouse event on the scheduler in the slot of dteTime, in the column of the resource (Group By Resource); bBeside: at the column's left edge, beside the slot's appointments.</summary>
    Private Shared Sub MouseOnSlot(frm As frmSchedule, sEvent As String, dteTime As Date, iResourceUID As Integer, Optional eButton As MouseButtons = MouseButtons.Left, Optional bBeside As Boolean = False)
        Dim lstIds As List(Of Object) = frm.SchedulerStorage1.Resources.Items.Select(Function(r) r.Id).ToList()
        Dim iColumn As Integer = lstIds.FindIndex(Function(o) CInt(o) = iResourceUID)
        Dim sngWidth As Single = (frm.scheduleMain.ClientSize.Width - 56) / CSng(lstIds.Count)
        Dim iRow As Integer = CInt((dteTime.TimeOfDay - frm.scheduleMain.DayView.VisibleTime.Start).Ticks \ frm.scheduleMain.DayView.TimeScale.Ticks)
        Dim e As New MouseEventArgs(eButton, If(sEvent = "OnMouseDoubleClick", 2, 1), CInt(56 + sngWidth * iColumn + If(bBeside, 3, sngWidth / 2)), 36 + iRow * 22 + 11, 0)
        frm.scheduleMain.Refresh()
        GetType(Control).GetMethod(sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.scheduleMain, {e})
    End Sub

    ''' <summary>The appointment window opened by a double click on the slot at dteStart under the resource, with the patient (and the type, if given) chosen; not saved.</summary>
    Private Shared Function MakeAppointment(frm As frmSchedule, iPtUID As Integer, dteStart As Date, iResourceUID As Integer, Optional sType As String = "") As frmApptDetails
        MouseOnSlot(frm, "OnMouseDown", dteStart, iResourceUID)
        MouseOnSlot(frm, "OnMouseDoubleClick", dteStart, iResourceUID)
        Dim frmAppt As frmApptDetails = Application.OpenForms.OfType(Of frmApptDetails).Single()
        frmAppt.cboPatient.SelectedValue = iPtUID
        If sType <> "" Then frmAppt.cboApptType.Text = sType
        Return frmAppt
    End Function

    ''' <summary>The schedule's one appointment of the patient.</summary>
    Private Shared Function AppointmentOf(frm As frmSchedule, iPtUID As Integer) As DevExpress.XtraScheduler.Appointment
        Return frm.SchedulerStorage1.Appointments.Items.Single(Function(a) Equals(a.GetValue(frm.SchedulerStorage1, "PTID"), iPtUID))
    End Function

    Private Shared Function ResourceUID(sName As String) As Integer
        Return CInt(Scalar("SELECT MAX(UID) FROM RESOURCES WHERE RESOURCE_NAME=@P0", sName))
    End Function

    ''' <summary>
    ''' An appointment made on the second resource's column is stored with that resource
    ''' in Resources_XML and drawn under it in the default Group By Resource view.
    ''' </summary>
    <Fact>
    Public Sub AppointmentMadeUnderAResourceIsShownUnderIt()
        TestDatabase.GrantAllRights()
        Dim fm As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        AddRowOnGrid(fm.cmdResources, "RESOURCE_NAME", "Jobs Room A")
        AddRowOnGrid(fm.cmdResources, "RESOURCE_NAME", "Jobs Room B")
        Dim iRoomB As Integer = ResourceUID("Jobs Room B")
        Dim iPtUID As Integer = NewPatient("Jobsres")

        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtUID, Today.AddHours(9), iRoomB).cmdSave.PerformClick()

        Assert.Contains("Value=""" & iRoomB & """", CStr(Scalar("SELECT Resources_XML FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))
        Assert.Equal(iRoomB, CInt(AppointmentOf(frm, iPtUID).ResourceId))
        frm.Close()
    End Sub

    ''' <summary>
    ''' The type chosen in the appointment form is stored as its position in the schedule's
    ''' label list (so the schedule draws its name and colour), and comes back on edit.
    ''' </summary>
    <Fact>
    Public Sub AppointmentTypeIsTheScheduleLabelAndComesBackOnEdit()
        TestDatabase.GrantAllRights()
        Dim fm As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        AddRowOnGrid(fm.cmdAppointmentTypes, "DISPLAYNAME", "Jobs Consult", "MenuCaption", "Consult", "ApptColor", "Orange")
        AddRowOnGrid(fm.cmdAppointmentTypes, "DISPLAYNAME", "Jobs Follow Up", "MenuCaption", "Follow Up", "ApptColor", "Plum")
        AddRowOnGrid(fm.cmdResources, "RESOURCE_NAME", "Jobs Room T")
        Dim iRoom As Integer = ResourceUID("Jobs Room T")
        Dim iPtUID As Integer = NewPatient("Jobstype")

        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtUID, Today.AddHours(10), iRoom, "Jobs Follow Up").cmdSave.PerformClick()

        Dim iLabel As Integer = CInt(Scalar("SELECT APPT_TYPE FROM APPOINTMENTS WHERE PTID=@P0", iPtUID))
        Assert.Equal("Jobs Follow Up", frm.SchedulerStorage1.Appointments.Labels(iLabel).DisplayName)
        Assert.Equal(Drawing.Color.Plum, frm.SchedulerStorage1.Appointments.Labels(iLabel).Color)

        MouseOnSlot(frm, "OnMouseDoubleClick", Today.AddHours(10), iRoom)
        Using frmAppt As frmApptDetails = Application.OpenForms.OfType(Of frmApptDetails).Single()
            Assert.Equal("Jobs Follow Up", frmAppt.cboApptType.Text)
            frmAppt.cmdSave.PerformClick()
        End Using
        Assert.Equal(iLabel, CInt(Scalar("SELECT APPT_TYPE FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))
        frm.Close()
    End Sub

    ''' <summary>The appointment form shows the slot's start and end, date and time.</summary>
    <Fact>
    Public Sub AppointmentFormShowsStartAndEnd()
        TestDatabase.GrantAllRights()
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", "Jobs Room S")
        Dim iPtUID As Integer = NewPatient("Timeslot")
        Dim frm As frmSchedule = OpenSchedule()
        Using frmAppt As frmApptDetails = MakeAppointment(frm, iPtUID, Today.AddHours(11), ResourceUID("Jobs Room S"))
            Assert.Equal(Today.AddHours(11).ToString("MM/dd/yyyy hh:mm tt"), frmAppt.dtpStart.Text)
            Assert.Equal(Today.AddHours(11.25).ToString("MM/dd/yyyy hh:mm tt"), frmAppt.dtpEnd.Text)
        End Using
        frm.Close()
    End Sub

    ''' <summary>
    ''' An appointment dragged to a later slot is stored at its new time and found there
    ''' when the schedule is opened again. The move shows no message, and the
    ''' appointment read back through tblAppointments gets its reminder's Alarm_Time and Resources.
    ''' </summary>
    <Fact>
    Public Sub DraggedAppointmentIsSavedAtItsNewTime()
        TestDatabase.GrantAllRights()
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", "Jobs Room D")
        Dim iRoom As Integer = ResourceUID("Jobs Room D")
        Dim iPtUID As Integer = NewPatient("Jobsdrag")
        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtUID, Today.AddHours(13), iRoom).cmdSave.PerformClick()
        ' No screen of the program sets the reminder: written here, then read by Refresh.
        Scalar("UPDATE APPOINTMENTS SET Reminder_Info=@P0 WHERE PTID=@P1", "1 Hour", iPtUID)
        frm.cmdRefresh.PerformClick()

        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            MouseOnSlot(frm, "OnMouseDown", Today.AddHours(13), iRoom)
            MouseOnSlot(frm, "OnMouseUp", Today.AddHours(14.5), iRoom)
        Finally
            tmr.Dispose()
            frm.Close()
        End Try
        Assert.Empty(lstBoxes)
        Assert.Equal(Today.AddHours(14.5), CDate(Scalar("SELECT APPT_START FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))
        Assert.Equal(Today.AddHours(13.5), CDate(Scalar("SELECT Alarm_Time FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))
        Assert.Equal(" |" & iRoom & "| ", CStr(Scalar("SELECT RESOURCES FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))

        frm = OpenSchedule()
        Assert.Equal(Today.AddHours(14.5), AppointmentOf(frm, iPtUID).Start)
        frm.Close()
    End Sub

    ''' <summary>
    ''' An appointment dragged after another one was made gets its own reminder's Alarm_Time and
    ''' Resources, not those of the appointment made last.
    ''' </summary>
    <Fact>
    Public Sub DraggedEarlierAppointmentGetsItsOwnAlarmTime()
        TestDatabase.GrantAllRights()
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", "Jobs Room E")
        Dim iRoom As Integer = ResourceUID("Jobs Room E")
        Dim iPtUID As Integer = NewPatient("Jobsearly")
        Dim iPtLast As Integer = NewPatient("Jobslast")
        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtUID, Today.AddHours(9), iRoom).cmdSave.PerformClick()
        MakeAppointment(frm, iPtLast, Today.AddHours(12), iRoom).cmdSave.PerformClick()
        ' No screen of the program sets the reminder: written here, then read by Refresh.
        Scalar("UPDATE APPOINTMENTS SET Reminder_Info=@P0 WHERE PTID=@P1", "1 Hour", iPtUID)
        frm.cmdRefresh.PerformClick()

        MouseOnSlot(frm, "OnMouseDown", Today.AddHours(9), iRoom)
        MouseOnSlot(frm, "OnMouseUp", Today.AddHours(10.5), iRoom)
        frm.Close()
        Assert.Equal(Today.AddHours(10.5), CDate(Scalar("SELECT APPT_START FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))
        Assert.Equal(Today.AddHours(9.5), CDate(Scalar("SELECT Alarm_Time FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))
        Assert.Equal(" |" & iRoom & "| ", CStr(Scalar("SELECT RESOURCES FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))
    End Sub

    ''' <summary>
    ''' A schedule window showing the patient's 9:00 appointment in a new room, which a second
    ''' schedule window (another workstation) has since moved to 10:00.
    ''' </summary>
    Private Function MovedOnAnotherWindow(sRoom As String, sPatient As String, ByRef iRoom As Integer, ByRef iPtUID As Integer) As frmSchedule
        TestDatabase.GrantAllRights()
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", sRoom)
        iRoom = ResourceUID(sRoom)
        iPtUID = NewPatient(sPatient)
        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtUID, Today.AddHours(9), iRoom).cmdSave.PerformClick()
        Using frmOther As New frmSchedule
            frmOther.Show()
            WaitFor(Function() frmOther.tmrRefresh.Enabled)
            MouseOnSlot(frmOther, "OnMouseDown", Today.AddHours(9), iRoom)
            MouseOnSlot(frmOther, "OnMouseUp", Today.AddHours(10), iRoom)
        End Using
        Return frm
    End Function

    ''' <summary>
    ''' An appointment moved on a second schedule window (another workstation) and then dragged on
    ''' the first one, which still shows its old time, cannot be saved there: the schedule says so
    ''' instead of dropping the move silently.
    ''' </summary>
    <Fact>
    Public Sub DragThatCannotBeSavedIsTold()
        Dim iRoom As Integer, iPtUID As Integer
        Dim frm As frmSchedule = MovedOnAnotherWindow("Jobs Room W", "Jobstwice", iRoom, iPtUID)

        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            MouseOnSlot(frm, "OnMouseDown", Today.AddHours(9), iRoom)
            MouseOnSlot(frm, "OnMouseUp", Today.AddHours(11), iRoom)
        Finally
            tmr.Dispose()
            frm.Close()
        End Try
        Assert.Equal(Today.AddHours(10), CDate(Scalar("SELECT APPT_START FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))
        Assert.Contains(lstBoxes, Function(s) s.Contains("We couldn't save your change"))
        Assert.Equal(1, lstBoxes.Count)
    End Sub

    ''' <summary>
    ''' An appointment moved on a second schedule window and then cut (Ctrl+X) on the first one
    ''' cannot be deleted there: the schedule says so once, and the appointment stays stored.
    ''' </summary>
    <Fact>
    Public Sub CutThatCannotBeSavedIsToldOnce()
        Dim iRoom As Integer, iPtUID As Integer
        Dim frm As frmSchedule = MovedOnAnotherWindow("Jobs Room V", "Jobscut", iRoom, iPtUID)

        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            MouseOnSlot(frm, "OnMouseDown", Today.AddHours(9), iRoom)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(Keys.Control Or Keys.X)})
        Finally
            tmr.Dispose()
            frm.Close()
        End Try
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))
        Assert.Equal(1, lstBoxes.Count)
        Assert.Contains("We couldn't save your change", lstBoxes(0))
    End Sub

    ''' <summary>
    ''' An appointment of a repeating series cut with Ctrl+X asks once which of the series to
    ''' delete; Cancel keeps it: shown again, and still stored after another appointment is moved.
    ''' </summary>
    <Fact>
    Public Sub SeriesDeleteCancelledKeepsTheAppointment()
        TestDatabase.GrantAllRights()
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", "Jobs Room Q")
        Dim iRoom As Integer = ResourceUID("Jobs Room Q")
        Dim iPtSeries As Integer = NewPatient("Jobsseries")
        Dim iPtOther As Integer = NewPatient("Jobsother")
        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtSeries, Today.AddHours(9), iRoom).cmdSave.PerformClick()
        MakeAppointment(frm, iPtOther, Today.AddHours(11), iRoom).cmdSave.PerformClick()
        ' No screen of the program makes a series: its Repeating_ID is written here, then read by Refresh.
        Scalar("UPDATE APPOINTMENTS SET Repeating_ID=@P0 WHERE PTID=@P1", 7, iPtSeries)
        frm.cmdRefresh.PerformClick()

        Dim iAsked As Integer = 0
        Using tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick, Sub()
                                     For Each frmSeries As frmEditRepeatingAppt In Application.OpenForms.OfType(Of frmEditRepeatingAppt).Where(Function(f) f.Visible).ToList()
                                         iAsked += 1
                                         frmSeries.cmdCancel.PerformClick()
                                     Next
                                 End Sub
            tmr.Start()
            MouseOnSlot(frm, "OnMouseDown", Today.AddHours(9), iRoom)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(Keys.Control Or Keys.X)})
        End Using
        Assert.Equal(1, iAsked)
        Assert.Equal(Today.AddHours(9), AppointmentOf(frm, iPtSeries).Start)
        MouseOnSlot(frm, "OnMouseDown", Today.AddHours(11), iRoom)
        MouseOnSlot(frm, "OnMouseUp", Today.AddHours(12), iRoom)
        frm.Close()
        Assert.Equal(Today.AddHours(12), CDate(Scalar("SELECT APPT_START FROM APPOINTMENTS WHERE PTID=@P0", iPtOther)))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM APPOINTMENTS WHERE PTID=@P0", iPtSeries)))
    End Sub

    ''' <summary>
    ''' A resource allowing two appointments per slot (Max_Appts on its grid) asks for an override
    ''' only when a third is made in a slot that holds two already, not for one made in a slot
    ''' holding fewer while another slot of the day holds one too.
    ''' </summary>
    <Fact>
    Public Sub MaxAppointmentsAreCountedInTheSlot()
        TestDatabase.GrantAllRights()
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", "Jobs Room X", "Max_Appts", "2")
        Dim iRoom As Integer = ResourceUID("Jobs Room X")
        Dim iPtUID As Integer = NewPatient("Jobsmax")
        Dim frm As frmSchedule = OpenSchedule()
        Dim lstPrompts As New List(Of String)
        Using tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick, Sub()
                                     For Each frmAsk As frmRestrictedAppointment In Application.OpenForms.OfType(Of frmRestrictedAppointment).Where(Function(f) f.Visible).ToList()
                                         lstPrompts.Add(frmAsk.lblRestrictionReason.Text)
                                         frmAsk.cmdCancel.PerformClick()
                                     Next
                                 End Sub
            tmr.Start()
            ' Beside the slot's appointments, as in an empty slot; a booking the prompt refuses opens no form.
            For Each dHour As Double In {8, 10, 10, 10}
                MouseOnSlot(frm, "OnMouseDown", Today.AddHours(dHour), iRoom, bBeside:=True)
                MouseOnSlot(frm, "OnMouseDoubleClick", Today.AddHours(dHour), iRoom, bBeside:=True)
                For Each frmAppt As frmApptDetails In Application.OpenForms.OfType(Of frmApptDetails).ToList()
                    frmAppt.cboPatient.SelectedValue = iPtUID
                    frmAppt.cmdSave.PerformClick()
                Next
            Next
        End Using
        frm.Close()
        Assert.Equal({"This resource allows up to 2 appointments per time slot. This would be appointment number 3"}, lstPrompts)
        Assert.Equal(3, CInt(Scalar("SELECT COUNT(*) FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)))
    End Sub

    ''' <summary>
    ''' A right-click on an appointment opens the scheduler's appointment menu (none on an
    ''' empty slot); Open Patient opens that patient and Edit Appointment that appointment.
    ''' </summary>
    <Fact>
    Public Sub RightClickMenuOpensThePatientAndTheAppointment()
        TestDatabase.GrantAllRights()
        WaitFor(Function() g_tblDxCodes IsNot Nothing)
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", "Jobs Room M")
        Dim iRoom As Integer = ResourceUID("Jobs Room M")
        Dim iPtUID As Integer = NewPatient("Jobsmenu")
        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtUID, Today.AddHours(15), iRoom).cmdSave.PerformClick()

        MouseOnSlot(frm, "OnMouseDown", Today.AddHours(16), iRoom, MouseButtons.Right)
        frm.scheduleMain.ContextMenuStrip.Show(frm.scheduleMain, New Drawing.Point(100, 100))
        Assert.False(frm.gridApptsContextMenu.Visible)
        MouseOnSlot(frm, "OnMouseDown", Today.AddHours(15), iRoom, MouseButtons.Right)
        frm.scheduleMain.ContextMenuStrip.Show(frm.scheduleMain, New Drawing.Point(100, 100))
        Assert.True(frm.gridApptsContextMenu.Visible)
        frm.gridApptsContextMenu.Close()

        frm.mnuOpenPatient.PerformClick()
        Using frmPat As frmPatient = Global.Phoenix.My.MyProject.Forms.frmMain2.MdiChildren.OfType(Of frmPatient).Single()
            WaitFor(Function() frmPat.txtLastName.Text = "Jobsmenu")
        End Using
        frm.mnuEditAppt.PerformClick()
        Using frmAppt As frmApptDetails = Application.OpenForms.OfType(Of frmApptDetails).Single()
            Assert.Equal(iPtUID, CInt(frmAppt.cboPatient.SelectedValue))
            Assert.Equal(Today.AddHours(15), frmAppt.dtpStart.Value)
        End Using
        frm.Close()
    End Sub

    ''' <summary>
    ''' Superbills opened from the schedule's Print menu list the day's patients; after their date
    ''' is changed to the next day they list that day's patients, not only those of the first day.
    ''' </summary>
    <Fact>
    Public Sub SuperbillsOfAnotherDateListThatDaysPatients()
        TestDatabase.GrantAllRights()
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", "Jobs Room B1")
        Dim iRoom As Integer = ResourceUID("Jobs Room B1")
        Dim iPtToday As Integer = NewPatient("Jobsbilltoday")
        Dim iPtNextDay As Integer = NewPatient("Jobsbillnext")
        SetupThroughScreens.MakeReport("Jobs Superbill", "Superbills", "SELECT APPOINTMENTS.PTID, PATIENT.LNAME AS PATIENT_NAME FROM APPOINTMENTS INNER JOIN PATIENT ON PATIENT.UID = APPOINTMENTS.PTID WHERE PATIENT.LNAME <> ''")
        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtToday, Today.AddHours(9), iRoom).cmdSave.PerformClick()
        Using frmAppt As frmApptDetails = MakeAppointment(frm, iPtNextDay, Today.AddHours(10), iRoom)
            frmAppt.dtpStart.Value = Today.AddDays(1).AddHours(10)
            frmAppt.dtpEnd.Value = Today.AddDays(1).AddHours(10.25)
            frmAppt.cmdSave.PerformClick()
        End Using

        frm.mnuPrintSuperbills.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Jobs Superbill").PerformClick()
        Using frmBills As frmPrintSuperbills = Global.Phoenix.My.MyProject.Forms.frmMain2.MdiChildren.OfType(Of frmPrintSuperbills).Single()
            Dim fPatients = Function() frmBills.flxPatients.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(frmBills.colPTID.Index).Value)).ToList()
            WaitFor(Function() Not frmBills.tmrLoadReport.Enabled)
            Assert.Contains(iPtToday, fPatients())
            frmBills.barApptDate.EditValue = Today.AddDays(1)
            WaitFor(Function() Not frmBills.tmrLoadReport.Enabled)
            Assert.Contains(iPtNextDay, fPatients())
            Assert.DoesNotContain(iPtToday, fPatients())
        End Using
        frm.Close()
    End Sub

    ''' <summary>
    ''' Superbills with one resource ticked in Quick Filters list the patients booked under that
    ''' resource (Resources " |uid| ", set when the appointment is moved on the schedule), not none.
    ''' </summary>
    <Fact>
    Public Sub SuperbillsOfOneResourceListItsPatients()
        TestDatabase.GrantAllRights()
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", "Jobs Room R1")
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", "Jobs Room R2")
        Dim iRoomOne As Integer = ResourceUID("Jobs Room R1")
        Dim iRoomTwo As Integer = ResourceUID("Jobs Room R2")
        Dim iPtOne As Integer = NewPatient("Jobsroomone")
        Dim iPtTwo As Integer = NewPatient("Jobsroomtwo")
        SetupThroughScreens.MakeReport("Jobs Room Superbill", "Superbills", "SELECT APPOINTMENTS.PTID, PATIENT.LNAME AS PATIENT_NAME FROM APPOINTMENTS INNER JOIN PATIENT ON PATIENT.UID = APPOINTMENTS.PTID WHERE PATIENT.LNAME <> ''")
        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtOne, Today.AddHours(16), iRoomOne).cmdSave.PerformClick()
        MakeAppointment(frm, iPtTwo, Today.AddHours(16), iRoomTwo).cmdSave.PerformClick()
        MouseOnSlot(frm, "OnMouseDown", Today.AddHours(16), iRoomOne)
        MouseOnSlot(frm, "OnMouseUp", Today.AddHours(17), iRoomOne)
        MouseOnSlot(frm, "OnMouseDown", Today.AddHours(16), iRoomTwo)
        MouseOnSlot(frm, "OnMouseUp", Today.AddHours(17), iRoomTwo)

        frm.mnuPrintSuperbills.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Jobs Room Superbill").PerformClick()
        Using frmBills As frmPrintSuperbills = Global.Phoenix.My.MyProject.Forms.frmMain2.MdiChildren.OfType(Of frmPrintSuperbills).Single()
            Dim fPatients = Function() frmBills.flxPatients.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(frmBills.colPTID.Index).Value)).ToList()
            WaitFor(Function() Not frmBills.tmrLoadReport.Enabled)
            Assert.Contains(iPtOne, fPatients())
            ' As the resources' checked list does: the items' ticks, then its checked values as the edit value.
            For Each it As DevExpress.XtraEditors.Controls.CheckedListBoxItem In frmBills.cboResources.Items
                it.CheckState = If(CInt(it.Value) = iRoomOne, CheckState.Checked, CheckState.Unchecked)
            Next
            frmBills.barResources.EditValue = frmBills.cboResources.GetCheckedItems
            WaitFor(Function() Not frmBills.tmrLoadReport.Enabled)
            Assert.Contains(iPtOne, fPatients())
            Assert.DoesNotContain(iPtTwo, fPatients())
        End Using
        frm.Close()
    End Sub

    ''' <summary>After Save the code table's grid shows every stored row, the new one too, not only the first.</summary>
    <Fact>
    Public Sub CodeGridShowsAllRowsAfterSave()
        TestDatabase.GrantAllRights()
        Dim fm As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        AddRowOnGrid(fm.cmdResources, "RESOURCE_NAME", "Jobs Room G1")
        Dim iShown As Integer = AddRowOnGrid(fm.cmdResources, "RESOURCE_NAME", "Jobs Room G2")
        Assert.Equal(CInt(Scalar("SELECT COUNT(*) FROM RESOURCES")), iShown)
    End Sub

    ''' <summary>The appointment form opened by a double click belongs to the main window, so it stays in front of it.</summary>
    <Fact>
    Public Sub AppointmentFormOpensInFrontOfTheMainWindow()
        TestDatabase.GrantAllRights()
        AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdResources, "RESOURCE_NAME", "Jobs Room F")
        Dim iPtUID As Integer = NewPatient("Jobsfront")
        Dim frm As frmSchedule = OpenSchedule()
        Using frmAppt As frmApptDetails = MakeAppointment(frm, iPtUID, Today.AddHours(12), ResourceUID("Jobs Room F"))
            Assert.Same(Global.Phoenix.My.MyProject.Forms.frmMain2, frmAppt.Owner)
        End Using
        frm.Close()
    End Sub

    ''' <summary>
    ''' On a code grid a row deleted with the Delete key turns Save on; an edit
    ''' saved while the cursor is still in its cell, and an emptied cell of the new row left with
    ''' Tab, are saved as typed: the reopened grid shows the stored rows, none of them blank.
    ''' </summary>
    <Fact>
    Public Sub CodeGridSavesTheEditAndTheDeletionAndNoBlankRow()
        TestDatabase.GrantAllRights()
        Dim fm As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        AddRowOnGrid(fm.cmdApptStatusCodes, "DisplayName", "Grid Arrived", "StatusColor", "Green")
        AddRowOnGrid(fm.cmdApptStatusCodes, "DisplayName", "Grid Gone", "StatusColor", "Red")
        Using frm As frmTableGrid = MainWindow.ClickItem(fm.cmdApptStatusCodes)
            Dim fRow = Function(sName As String) frm.flxData.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("DisplayName").Value) = sName)
            fRow("Grid Gone").Selected = True
            GetType(DataGridView).GetMethod("ProcessDataGridViewKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.flxData, {New KeyEventArgs(Keys.Delete)})
            Assert.True(frm.cmdSave.Enabled)
            TypeInCell(frm, frm.flxData.NewRowIndex, "DisplayName", "", Keys.Tab)
            TypeInCell(frm, fRow("Grid Arrived").Index, "StatusColor", "Blue", Keys.None)
            frm.cmdSave.PerformClick()
        End Using
        Assert.Equal("Blue", CStr(Scalar("SELECT StatusColor FROM Appointment_Status WHERE DisplayName=@P0", "Grid Arrived")))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Appointment_Status WHERE DisplayName=@P0 OR DisplayName IS NULL", "Grid Gone")))
        Using frm As frmTableGrid = MainWindow.ClickItem(fm.cmdApptStatusCodes)
            Assert.Equal(CInt(Scalar("SELECT COUNT(*) FROM Appointment_Status")), frm.flxData.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        End Using
    End Sub

    ''' <summary>
    ''' A status chosen under Complete Appointment in an appointment's menu is
    ''' stored and comes back when the schedule is reopened; a copy pasted with Ctrl+C, Ctrl+V keeps
    ''' the type and the status.
    ''' </summary>
    <Fact>
    Public Sub StatusChosenFromTheMenuIsKeptAndPastedWithTheType()
        TestDatabase.GrantAllRights()
        Dim fm As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        AddRowOnGrid(fm.cmdApptStatusCodes, "DisplayName", "Jobs Arrived", "StatusColor", "Green")
        AddRowOnGrid(fm.cmdAppointmentTypes, "DISPLAYNAME", "Jobs Visit", "MenuCaption", "Visit", "ApptColor", "Khaki")
        AddRowOnGrid(fm.cmdResources, "RESOURCE_NAME", "Jobs Room C")
        Dim iRoom As Integer = ResourceUID("Jobs Room C")
        Dim iPtUID As Integer = NewPatient("Jobsstatus")
        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtUID, Today.AddHours(16), iRoom, "Jobs Visit").cmdSave.PerformClick()

        MouseOnSlot(frm, "OnMouseDown", Today.AddHours(16), iRoom, MouseButtons.Right)
        frm.mnuCompleteAppt.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Jobs Arrived").PerformClick()
        Dim iStatus As Integer = CInt(Scalar("SELECT STATUS FROM APPOINTMENTS WHERE PTID=@P0", iPtUID))
        Assert.Equal("Jobs Arrived", frm.SchedulerStorage1.Appointments.Statuses(iStatus).DisplayName)

        ' The copy is pasted on the selected day at its own time; it takes no patient (PTID is no mapped field).
        MouseOnSlot(frm, "OnMouseDown", Today.AddHours(16), iRoom)
        For Each eKey As Keys In {Keys.Control Or Keys.C, Keys.Control Or Keys.V, Keys.V}
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(eKey)})
        Next
        frm.Close()
        Dim sFor As String = CStr(Scalar("SELECT APPT_FOR FROM APPOINTMENTS WHERE PTID=@P0", iPtUID))
        Assert.Equal(CStr(Scalar("SELECT APPT_TYPE FROM APPOINTMENTS WHERE PTID=@P0", iPtUID)), CStr(Scalar("SELECT APPT_TYPE FROM APPOINTMENTS WHERE APPT_FOR=@P0 AND PTID IS NULL", sFor)))
        Assert.Equal(iStatus, CInt(Scalar("SELECT STATUS FROM APPOINTMENTS WHERE APPT_FOR=@P0 AND PTID IS NULL", sFor)))
        ' V without Control pastes nothing.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM APPOINTMENTS WHERE APPT_FOR=@P0 AND PTID IS NULL", sFor)))

        frm = OpenSchedule()
        Assert.Equal(iStatus, CInt(AppointmentOf(frm, iPtUID).StatusKey))
        frm.Close()
    End Sub

    ''' <summary>
    ''' An appointment keeps its type after the type's colour is edited on its grid
    ''' (the types are read in their key order, as SQL Server's scan returns them).
    ''' </summary>
    <Fact>
    Public Sub AppointmentKeepsItsTypeAfterTheTypeIsEdited()
        TestDatabase.GrantAllRights()
        Dim fm As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        AddRowOnGrid(fm.cmdAppointmentTypes, "DISPLAYNAME", "Jobs Eval", "MenuCaption", "Eval", "ApptColor", "Orange")
        AddRowOnGrid(fm.cmdAppointmentTypes, "DISPLAYNAME", "Jobs Recheck", "MenuCaption", "Recheck", "ApptColor", "Plum")
        AddRowOnGrid(fm.cmdResources, "RESOURCE_NAME", "Jobs Room K")
        Dim iPtUID As Integer = NewPatient("Jobskeep")
        Dim frm As frmSchedule = OpenSchedule()
        MakeAppointment(frm, iPtUID, Today.AddHours(8), ResourceUID("Jobs Room K"), "Jobs Eval").cmdSave.PerformClick()
        frm.Close()
        Using frmGrid As frmTableGrid = MainWindow.ClickItem(fm.cmdAppointmentTypes)
            TypeInCell(frmGrid, frmGrid.flxData.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("DISPLAYNAME").Value) = "Jobs Eval").Index, "ApptColor", "Gold", Keys.None)
            frmGrid.cmdSave.PerformClick()
        End Using

        frm = OpenSchedule()
        Dim oLabel = frm.SchedulerStorage1.Appointments.Labels(CInt(AppointmentOf(frm, iPtUID).LabelKey))
        Assert.Equal("Jobs Eval", oLabel.DisplayName)
        Assert.Equal(Drawing.Color.Gold, oLabel.Color)
        frm.Close()
    End Sub

    ''' <summary>Text typed into a number column of a code grid is refused by Save, which says why; nothing is written.</summary>
    <Fact>
    Public Sub CodeGridRefusesTextInANumberColumn()
        TestDatabase.GrantAllRights()
        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdAppointmentTypes, "DISPLAYNAME", "Jobs Wrong", "Duration", "abc")
            ' A saved row: Save clicked while abc is still being typed is told too, the row's other edit unwritten; a number retyped saves.
            AddRowOnGrid(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdAppointmentTypes, "DISPLAYNAME", "Jobs Typing", "Duration", "10")
            Using frm As frmTableGrid = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdAppointmentTypes)
                Dim iRow As Integer = frm.flxData.Rows.Cast(Of DataGridViewRow).Single(Function(r) Equals(r.Cells("DISPLAYNAME").Value, "Jobs Typing")).Index
                TypeInCell(frm, iRow, "DISPLAYNAME", "Jobs Typed", Keys.Tab)
                TypeInCell(frm, iRow, "Duration", "abc", Keys.None)
                frm.cmdSave.PerformClick()
                Assert.Equal(10, CInt(Scalar("SELECT DURATION FROM APPOINTMENT_TYPES WHERE DISPLAYNAME=@P0", "Jobs Typing")))
                frm.flxData.EditingControl.Text = "15"
                frm.cmdSave.PerformClick()
            End Using
        Finally
            tmr.Dispose()
        End Try
        Assert.Equal(2, lstBoxes.Count)
        Assert.All(lstBoxes, Sub(s) Assert.Contains("Duration", s))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM APPOINTMENT_TYPES WHERE DISPLAYNAME=@P0", "Jobs Wrong")))
        Assert.Equal(15, CInt(Scalar("SELECT DURATION FROM APPOINTMENT_TYPES WHERE DISPLAYNAME=@P0", "Jobs Typed")))
    End Sub

End Class
