Imports System.Data.SqlClient
Imports Phoenix

''' <summary>
''' The Patients page: Patients, Guarantors and Patient Notes, each started from its ribbon item
''' (MainWindow.ClickItem) on the test practice, and used through the form's own buttons.
''' </summary>
Public Class PatientsTests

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
    ''' A patient typed on the form after Add Patient is stored by its Save, and the form opened
    ''' again shows the stored patient. The form opens with nothing to save.
    ''' </summary>
    <Fact>
    Public Sub PatientAddedOnFormIsSavedAndReopened()
        Dim sQCode As String = "PT" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Using frm As frmPatient = OpenPatients()
            Assert.False(frm.cmdSave.Enabled)
            frm.cmdAdd.PerformClick()
            frm.txtQCode.Text = sQCode
            frm.txtLastName.Text = "Aardvark"
            frm.txtFirstName.Text = "Ann"
            frm.dtpDOB.EditValue = New Date(1980, 5, 17)
            Pump()
            Assert.Equal("Patients - Aardvark, Ann ", frm.Text)
            Assert.True(frm.cmdSave.Enabled)
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
        End Using
        Assert.Equal("Ann", Scalar("SELECT FNAME FROM PATIENT WHERE QCODE=@P0 AND LNAME='Aardvark'", sQCode))

        Using frm As frmPatient = OpenPatients()
            Assert.Equal("Aardvark", frm.txtLastName.Text)
            Assert.Equal(New Date(1980, 5, 17), CDate(frm.dtpDOB.EditValue))
            Assert.False(frm.cmdSave.Enabled)
        End Using
    End Sub

End Class
