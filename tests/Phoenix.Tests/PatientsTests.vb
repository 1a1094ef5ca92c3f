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

End Class
