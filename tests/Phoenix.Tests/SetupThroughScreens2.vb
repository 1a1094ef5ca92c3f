Imports Phoenix

''' <summary>
''' Setup rows made the way a user makes them: each helper opens the screen of the row from its
''' main-window item on the test practice (TestDatabase), types into its own controls and saves
''' with its own button. The rights a screen's Save needs are the caller's (GrantAllRights).
''' </summary>
Public Module SetupThroughScreens2

    Private ReadOnly Property Main As frmMain2
        Get
            Return Global.Phoenix.My.MyProject.Forms.frmMain2
        End Get
    End Property

    Private Sub WaitFor(fDone As Func(Of Boolean))
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do Until fDone() OrElse Now > dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(fDone())
    End Sub

    ''' <summary>Patients > Add Patient: a patient typed with its name and birth date and saved; returns its UID.</summary>
    Public Function AddPatient(sLast As String, sFirst As String) As Integer
        TestDatabase.OpenPractice()
        ' the patient form waits for the diagnosis codes the practice's opening loads
        WaitFor(Function() g_tblDxCodes IsNot Nothing)
        ' An error left to Mono's message loop ends the program (Application.Exit): caught here, it fails the test.
        Dim lstErrors As New List(Of String)
        Dim oCatch As Threading.ThreadExceptionEventHandler = Sub(sender, e) lstErrors.Add(e.Exception.ToString)
        AddHandler Application.ThreadException, oCatch
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = TestDatabase.AnswerMessageBoxes(tmrAnswer)
        Try
            Using frm As frmPatient = MainWindow.ClickItem(Main.cmdPatients)
                WaitFor(Function() Not frm.tmrGo.Enabled)
                ' Mono's grid starts editing the warnings grid's new row as it appears, which turns Save on.
                frm.cmdSave.Enabled = False
                frm.cmdAdd.PerformClick()
                frm.txtLastName.Text = sLast
                frm.txtFirstName.Text = sFirst
                frm.dtpDOB.EditValue = New Date(1970, 5, 6)
                frm.cmdSave.PerformClick()
                ' (Mono's grid may turn Save on again as the saved patient is shown: closed unasked.)
                frm.cmdSave.Enabled = False
                frm.Close()
                Application.DoEvents()
            End Using
        Finally
            RemoveHandler Application.ThreadException, oCatch
        End Try
        Assert.Empty(lstErrors)
        Dim oUID As Object = Scalar("SELECT MAX(UID) FROM PATIENT WHERE LNAME=@P0 AND FNAME=@P1", sLast, sFirst)
        Assert.False(IsDBNull(oUID), "patient not saved: " & String.Join(" | ", lstMsgs))
        Return CInt(oUID)
    End Function

    ''' <summary>Work Status > New: a work status code saved, unless the practice has it already.</summary>
    Public Sub AddWorkStatus(sQCode As String, sDescription As String)
        If CInt(Scalar("SELECT COUNT(*) FROM WORK_STATUS WHERE QCODE=@P0", sQCode)) > 0 Then Return
        Using frm As frmWorkStatus = MainWindow.ClickItem(Main.cmdWorkStatus)
            frm.cmdNew.PerformClick()
            frm.txtQCode.Text = sQCode
            frm.txtDescription.Text = sDescription
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled, "work status not saved")
            frm.Close()
        End Using
    End Sub

    ''' <summary>Practice: the practice's name, NPI and tax id typed and saved, when it has no details yet.</summary>
    Public Sub EnterPracticeDetails(sName As String, sNPI As String, sTaxID As String)
        If CInt(Scalar("SELECT COUNT(*) FROM PRACTICE")) > 0 Then Return
        Using frm As frmPractice = MainWindow.ClickItem(Main.cmdPractice)
            frm.txtFullName.Text = sName
            frm.txtNPI.Text = sNPI
            frm.txtTaxID.Text = sTaxID
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled, "practice not saved")
            frm.Close()
        End Using
    End Sub

End Module
