Imports Phoenix

''' <summary>
''' The Patients page: Patients started from its ribbon item (MainWindow.ClickItem) on the test
''' practice, and used through the form's own buttons.
''' </summary>
Public Class PatientsTests

    Private Shared Sub WaitFor(fDone As Func(Of Boolean))
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do Until fDone() OrElse Now > dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(fDone())
    End Sub

    ''' <summary>
    ''' Opens Patients from the ribbon once the practice's diagnosis codes are in (the main window
    ''' loads them in the background when the practice opens), and lets its one-time load run.
    ''' </summary>
    Private Shared Function OpenPatients() As frmPatient
        TestDatabase.OpenPractice()
        WaitFor(Function() g_tblDxCodes IsNot Nothing)
        ' An error left to Mono's message loop ends the program (Application.Exit): caught here, it fails the test.
        Dim lstErrors As New List(Of String)
        Dim oCatch As Threading.ThreadExceptionEventHandler = Sub(sender, e) lstErrors.Add(e.Exception.ToString)
        AddHandler Application.ThreadException, oCatch
        Try
            Dim frm As frmPatient = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdPatients)
            WaitFor(Function() Not frm.tmrGo.Enabled)
            Application.DoEvents()
            Assert.Empty(lstErrors)
            Return frm
        Finally
            RemoveHandler Application.ThreadException, oCatch
        End Try
    End Function

    Private Shared Sub Pump()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Next
    End Sub

    ''' <summary>
    ''' Patients opens from the main window with nothing in its way, and after Add Patient a
    ''' patient typed there names the window and offers Save.
    ''' </summary>
    <Fact>
    Public Sub PatientTypedAfterAddOffersSave()
        Using frm As frmPatient = OpenPatients()
            ' Mono's grid starts editing the warnings grid's new row as it appears (.NET waits for
            ' the focus), and that edit turns Save on; nothing has been typed yet.
            frm.cmdSave.Enabled = False
            frm.cmdAdd.PerformClick()
            frm.txtQCode.Text = "PT" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
            frm.txtLastName.Text = "Aardvark"
            frm.txtFirstName.Text = "Ann"
            Pump()
            Assert.Equal("Patients - Aardvark, Ann ", frm.Text)
            Assert.True(frm.cmdSave.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' The salutation smartfills for a patient saved through Patients (no last salutation yet):
    ''' the rotating one takes the practice's salutations in turn and starts again after the last;
    ''' the random one never repeats the last, gives the only one there is, and with none (or no
    ''' such patient) both give an empty fill. The Smartfills rows have no screen of their own.
    ''' </summary>
    <Fact>
    Public Sub SalutationSmartfillsRotateAndSkipTheLast()
        TestDatabase.OpenPractice()
        Dim iUID As Integer = SetupThroughScreens.MakePatient("Greeting", "Gail", New Date(1966, 7, 8), 1, "", "", "", "")
        Dim sChartBefore As String = gloCurrentPatChart
        gloCurrentPatChart = CStr(TestDatabase.Scalar("SELECT QCODE FROM PATIENT WHERE UID=@P0", iUID))
        TestDatabase.Scalar("DELETE FROM Smartfills WHERE AUTO IS NULL")
        TestDatabase.Scalar("INSERT INTO Smartfills (IDX, SmartFill) VALUES ('1', 'Hi'), ('2', 'Hello'), ('3', 'Dear')")
        Dim fFill As Func(Of String, String) = Function(sItem)
                                                   Dim tsk As Task(Of String) = Task.Run(Function()
                                                                                             getSmartfill(sItem)
                                                                                             Return sItem
                                                                                         End Function)
                                                   Assert.True(tsk.Wait(10000), sItem & " did not come back")
                                                   Return tsk.Result
                                               End Function
        Try
            Assert.Equal({"Hi", "Hello", "Dear", "Hi"}, Enumerable.Range(1, 4).Select(Function(i) fFill("[ROTATING SALUTATION]")).ToArray())
            Assert.Equal("1", TestDatabase.Scalar("SELECT LAST_SALUTATION FROM PATIENT WHERE UID=@P0", iUID))
            Assert.DoesNotContain("Hi", Enumerable.Range(1, 10).Select(Function(i) fFill("[RANDOM SALUTATION]")))
            TestDatabase.Scalar("DELETE FROM Smartfills WHERE AUTO IS NULL AND IDX<>'1'")
            Assert.Equal("Hi", fFill("[RANDOM SALUTATION]"))
            TestDatabase.Scalar("DELETE FROM Smartfills WHERE AUTO IS NULL")
            Assert.Equal("", fFill("[RANDOM SALUTATION]"))
            Assert.Equal("", fFill("[ROTATING SALUTATION]"))
            TestDatabase.Scalar("INSERT INTO Smartfills (IDX, SmartFill) VALUES ('1', 'Hi')")
            gloCurrentPatChart = "NO SUCH CHART"
            Assert.Equal("Hi", fFill("[ROTATING SALUTATION]"))
            Assert.Equal("Hi", fFill("[RANDOM SALUTATION]"))
        Finally
            TestDatabase.Scalar("DELETE FROM Smartfills WHERE AUTO IS NULL")
            gloCurrentPatChart = sChartBefore
        End Try
    End Sub

End Class
