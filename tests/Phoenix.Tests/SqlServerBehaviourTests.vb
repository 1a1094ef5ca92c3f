Imports System.Reflection
Imports Phoenix

''' <summary>
''' What the program relies on SQL Server doing, met through the program's own calls on the
''' stand-in: a stored procedure that builds its text row by row (SELECT @v = @v + ...), an empty
''' text box sent to a number column, a datetime read back and written through a command
''' builder, and IDENT_CURRENT of a table that never had a row.
''' </summary>
Public Class SqlServerBehaviourTests

    Private Shared Sub WaitFor(fDone As Func(Of Boolean))
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do Until fDone() OrElse Now > dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(fDone())
    End Sub

    ''' <summary>
    ''' Two practices made with New Practice by the signed-in user are both listed by Open
    ''' Practice (usp_FindUserByUID joins one SELECT per practice into its text).
    ''' </summary>
    <Fact>
    Public Sub OpenPracticeListsEveryPracticeOfTheUser()
        TestDatabase.OpenPractice()
        Dim iUID As Integer = CInt(Scalar("SELECT UID FROM PHX_SHARED.dbo.USERS WHERE QCODE = 'ADMIN'"))
        Global.Phoenix.My.MyProject.Forms.frmMain2.lblCurrentUser.Tag = iUID
        Dim lstNames As New List(Of String)
        Dim tmr As Timer = Nothing
        Dim lstTexts As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            For i As Integer = 1 To 2
                Using frm As New frmNewPractice
                    frm.Show()
                    frm.txtPracticeName.Text = "Clinic " & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
                    lstNames.Add(frm.txtDBName.Text)
                    frm.cmdOK.PerformClick()
                End Using
            Next
            gloCurrentUser = New modUserSession.clsUserSession() With {.UID = iUID, .IsAuthenticated = True}
            Using frm As New frmOpenPractice
                frm.Show()
                Dim tbl As DataTable = CType(frm.gridPractices.DataSource, DataTable)
                Assert.Subset(tbl.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("DATABASE_NAME"))).ToHashSet(), lstNames.ToHashSet())
                frm.cmdCancel.PerformClick()
            End Using
            Assert.Empty(lstTexts)
        Finally
            tmr.Dispose()
            gloCurrentUser = New modUserSession.clsUserSession()
        End Try
    End Sub

    ''' <summary>
    ''' A new task saved on the Task Manager with its patient and category boxes left empty: it is
    ''' saved, the empty patient code stored as the empty text it is.
    ''' </summary>
    <Fact>
    Public Sub TaskWithEmptyNumberFieldsIsSaved()
        TestDatabase.GrantAllRights()
        Dim frm As frmTaskCenter = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTaskManager), frmTaskCenter)
        WaitFor(Function() Not frm.tmrSetupForm.Enabled)
        Dim tmr As Timer = Nothing
        Dim lstTexts As List(Of String) = AnswerMessageBoxes(tmr)
        Try
            GetType(frmTaskCenter).GetMethod("lcgTasks_CustomButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm,
                {frm.lcgTasks, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs With {.Button = frm.lcgTasks.CustomHeaderButtons(0)}})
            frm.txtTaskDescription.Text = "Empty boxes task"
            frm.cmdSaveTask.PerformClick()
            Assert.Empty(lstTexts)
            Assert.Equal("", Scalar("SELECT PAT_FROM FROM TASKS WHERE DESCRIPTION = @P0", "Empty boxes task"))
            ' Deleted again with Delete Task (its question answered Yes), so no later screen meets it.
            GetType(frmTaskCenter).GetMethod("lcgTasks_CustomButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm,
                {frm.lcgTasks, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs With {.Button = frm.lcgTasks.CustomHeaderButtons(2)}})
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM TASKS")))
        Finally
            tmr.Dispose()
            frm.Close()
        End Try
    End Sub

    ''' <summary>Opens the schedule from the ribbon and waits for its one-time load to finish.</summary>
    Private Shared Function OpenSchedule() As frmSchedule
        Dim frm As frmSchedule = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdSchedule), frmSchedule)
        If frm Is Nothing Then frm = Global.Phoenix.My.MyProject.Forms.frmSchedule
        WaitFor(Function() frm.tmrRefresh.Enabled)
        ' Group By None: one column, so an appointment with no resource is drawn where the mouse goes.
        frm.cboGroupBy.SelectedIndex = 0
        Return frm
    End Function

    ''' <summary>
    ''' A mouse event on the scheduler at the middle of the day column's slot for dteTime, on the
    ''' schedule as painted now (the scheduler finds an appointment where it last drew it).
    ''' </summary>
    Private Shared Sub MouseOnSlot(frm As frmSchedule, sEvent As String, dteTime As Date)
        frm.scheduleMain.Refresh()
        Application.DoEvents()
        Dim iRow As Integer = CInt((dteTime.TimeOfDay - frm.scheduleMain.DayView.VisibleTime.Start).Ticks \ frm.scheduleMain.DayView.TimeScale.Ticks)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, 100, 36 + iRow * 22 + 11, 0)
        GetType(Control).GetMethod(sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.scheduleMain, {e})
    End Sub

    ''' <summary>Makes an appointment for today at dteStart with Save on the appointment details (its row stamped with GETDATE()).</summary>
    Private Shared Sub MakeAppointment(frm As frmSchedule, iPtUID As Integer, dteStart As Date)
        MouseOnSlot(frm, "OnMouseDown", dteStart)
        MouseOnSlot(frm, "OnMouseDoubleClick", dteStart)
        Dim frmAppt As frmApptDetails = Application.OpenForms.OfType(Of frmApptDetails).Single()
        frmAppt.cboPatient.SelectedValue = iPtUID
        frmAppt.cmdSave.PerformClick()
    End Sub

    ''' <summary>
    ''' An appointment dragged from 8:00 to 11:00 on the schedule is written by the schedule's
    ''' adapter (SqlCommandBuilder): its GETDATE() stamps read back match the stored ones.
    ''' </summary>
    <Fact>
    Public Sub DraggedAppointmentIsStoredAtItsNewTime()
        TestDatabase.OpenPractice()
        Dim iPtUID As Integer = CInt(Scalar("INSERT INTO PATIENT (QCODE, LNAME, FNAME) VALUES ('DRAG1', 'Mover', 'Pat'); SELECT SCOPE_IDENTITY()"))
        Dim frm As frmSchedule = OpenSchedule()
        Dim tmr As Timer = Nothing
        AnswerMessageBoxes(tmr)
        Try
            MakeAppointment(frm, iPtUID, Today.AddHours(8))
            MouseOnSlot(frm, "OnMouseDown", Today.AddHours(8))
            MouseOnSlot(frm, "OnMouseUp", Today.AddHours(11))
            Assert.Equal(Today.AddHours(11), CDate(Scalar("SELECT APPT_START FROM APPOINTMENTS WHERE PTID = @P0", iPtUID)))
        Finally
            tmr.Dispose()
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' After a drag the schedule reads IDENT_CURRENT('tblAppointments'), the view of the
    ''' appointments, and updates that row: the save goes on, and a second drag of the same
    ''' appointment is stored too.
    ''' </summary>
    <Fact>
    Public Sub AppointmentDraggedTwiceKeepsItsLastTime()
        TestDatabase.OpenPractice()
        Dim iPtUID As Integer = CInt(Scalar("INSERT INTO PATIENT (QCODE, LNAME, FNAME) VALUES ('DRAG2', 'Mover', 'Pat'); SELECT SCOPE_IDENTITY()"))
        Dim frm As frmSchedule = OpenSchedule()
        Dim tmr As Timer = Nothing
        AnswerMessageBoxes(tmr)
        Try
            MakeAppointment(frm, iPtUID, Today.AddHours(11.5))
            MouseOnSlot(frm, "OnMouseDown", Today.AddHours(11.5))
            MouseOnSlot(frm, "OnMouseUp", Today.AddHours(12))
            MouseOnSlot(frm, "OnMouseDown", Today.AddHours(12))
            MouseOnSlot(frm, "OnMouseUp", Today.AddHours(12.5))
            Assert.Equal(Today.AddHours(12.5), CDate(Scalar("SELECT APPT_START FROM APPOINTMENTS WHERE PTID = @P0", iPtUID)))
        Finally
            tmr.Dispose()
            frm.Close()
        End Try
    End Sub

End Class
