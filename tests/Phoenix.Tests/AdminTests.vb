Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The Admin page of the main window on a test practice (TestDatabase): each entry opened by its
''' ribbon item, then driven through the form's own controls.
''' </summary>
Public Class AdminTests

    Private ReadOnly Property Main As frmMain2
        Get
            Return Global.Phoenix.My.MyProject.Forms.frmMain2
        End Get
    End Property

    ''' <summary>Clicks the item of a job that opens a modal form and runs body on that form while it is up, then closes it.</summary>
    Private Sub WhileModal(Of T As Form)(oItem As DevExpress.XtraBars.BarItem, body As Action(Of T))
        Dim exFailed As Exception = Nothing
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                 If frm Is Nothing Then Return
                                 tmr.Dispose()
                                 Try
                                     body(frm)
                                 Catch ex As Exception
                                     exFailed = ex
                                 End Try
                                 frm.Close()
                                 frm.Dispose()
                             End Sub
        tmr.Start()
        MainWindow.ClickItem(oItem)
        If exFailed IsNot Nothing Then Throw New Exception(exFailed.ToString, exFailed)
    End Sub

    Private Function Scalar(sSQL As String) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Shows the main window (its start timer off) so the MDI children it opens are shown.</summary>
    Private Sub ShowMain()
        TestDatabase.OpenPractice()
        Main.Show()
        Main.tmrGo.Enabled = False
    End Sub

    ''' <summary>Fills a new backup job of the test practice on the What and Where tabs.</summary>
    Private Sub NewBackupJob(frm As frmBackup, sDescription As String)
        frm.cmdNew.PerformClick()
        frm.txtDescription.Text = sDescription
        frm.optBackupSelected.Checked = True
        frm.lstDatabases.SetItemChecked(frm.lstDatabases.Items.IndexOf(cnLocal.Database), True)
        frm.tabsBackup.SelectedIndex = 1
        ' The folder as the server sees it (the stand-in's C:\x is /x), and as this machine sees it.
        frm.txtFullPath.Text = "C:\tmp"
        frm.txtRemoteDir.Text = "/tmp"
    End Sub

    ''' <summary>
    ''' Backup: a job saved on screen with a weekly schedule shows the UID the server gave it, its
    ''' task runs the program with -B and that UID, and on reopening the job shows its schedule
    ''' with the weekdays chosen. Saving it again replaces its task rather than adding one.
    ''' </summary>
    <Fact>
    Public Sub BackupScheduleSavedOnScreenIsListedOnReopening()
        TestDatabase.OpenPractice()
        Environment.SetEnvironmentVariable("TASKSCHEDULER_FOLDER", IO.Path.Combine(IO.Path.GetTempPath(), "phx-admin-tasks-" & cnLocal.Database))
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Dim sId As String = ""
        Try
            WhileModal(Of frmBackup)(Main.cmdBackup,
                Sub(frm)
                    NewBackupJob(frm, "Weekly job")
                    frm.tabsBackup.SelectedIndex = 2
                    frm.ckSchedule.Checked = True
                    frm.optOccursWeekly.Checked = True
                    frm.ckMonday.Checked = True
                    frm.ckFriday.Checked = True
                    frm.cmdSave.PerformClick()
                    sId = frm.lblID.Text
                    Assert.False(frm.cmdSave.Enabled)
                End Sub)
            Assert.Empty(lstMsgs)
            Assert.Equal(CStr(Scalar("SELECT MAX(UID) FROM BACKUP_JOBS WHERE Description = 'Weekly job'")), sId)

            WhileModal(Of frmBackup)(Main.cmdBackup,
                Sub(frm)
                    Assert.Equal(sId, frm.lblID.Text)
                    Assert.True(frm.ckSchedule.Checked)
                    Assert.True(frm.optOccursWeekly.Checked)
                    Assert.True(frm.ckMonday.Checked AndAlso frm.ckFriday.Checked AndAlso Not frm.ckTuesday.Checked)
                    frm.tabsBackup.SelectedIndex = 2
                    frm.optOccursDaily.Checked = True
                    frm.cmdSave.PerformClick()
                End Sub)
            Assert.Empty(lstMsgs)
        Finally
            tmrAnswer.Dispose()
        End Try

        Using ts As New Microsoft.Win32.TaskScheduler.TaskService
            Dim lstActions As List(Of String) = ts.RootFolder.Tasks.SelectMany(Function(t) t.Definition.Actions.Select(Function(a) a.ToString)).ToList()
            Assert.Equal(1, lstActions.Count)
            Assert.EndsWith(" -B" & sId & " """ & cnLocal.Database & """", lstActions(0))
        End Using
    End Sub

    ''' <summary>
    ''' Backup: Save checks every tab, not only the one shown, so a new job whose Where tab was never
    ''' filled is refused and not stored.
    ''' </summary>
    <Fact>
    Public Sub BackupSaveChecksTabsNotShown()
        TestDatabase.OpenPractice()
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Try
            WhileModal(Of frmBackup)(Main.cmdBackup,
                Sub(frm)
                    frm.cmdNew.PerformClick()
                    frm.txtDescription.Text = "No folder"
                    frm.optBackupAll.Checked = True
                    frm.cmdSave.PerformClick()
                    Assert.Equal("", frm.lblID.Text)
                End Sub)
        Finally
            tmrAnswer.Dispose()
        End Try
        Assert.Equal({"You must specify where you would like your files to backup to..."}, lstMsgs)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BACKUP_JOBS WHERE Description = 'No folder'")))
    End Sub

    ''' <summary>
    ''' Users: once the administrator holds every right, the Users screen loads the administrator
    ''' with the whole security tree checked from the signed token, and offers Add.
    ''' </summary>
    <Fact>
    Public Sub UsersShowsTheRightsOfTheToken()
        ShowMain()
        TestDatabase.GrantAllRights()
        Dim frm As frmUsers = MainWindow.ClickItem(Main.cmdUsers)
        Try
            Dim dteUntil As Date = Now.AddSeconds(30)
            Do While frm.tmrGo.Enabled AndAlso Now < dteUntil
                Application.DoEvents()
            Loop
            Assert.Equal("ADMIN", frm.lupQCODE.Text)
            Assert.True(frm.cmdAdd.Enabled)
            Dim lstNodes As New List(Of TreeNode)
            Dim stkNodes As New Stack(Of TreeNode)(frm.tvwSecurityProfile.Nodes.Cast(Of TreeNode))
            Do While stkNodes.Count > 0
                Dim nod As TreeNode = stkNodes.Pop()
                lstNodes.Add(nod)
                For Each nodChild As TreeNode In nod.Nodes
                    stkNodes.Push(nodChild)
                Next
            Loop
            Assert.NotEmpty(lstNodes)
            Assert.All(lstNodes, Sub(n) Assert.True(n.Checked, n.FullPath))
        Finally
            frm.Close()
        End Try
    End Sub

End Class
