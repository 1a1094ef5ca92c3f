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

    Private Sub Pump(iMs As Integer)
        Dim dteUntil As Date = Now.AddMilliseconds(iMs)
        Do While Now < dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Work Status > New: a work status code saved, unless the practice has it already.</summary>
    Public Sub AddWorkStatus(sQCode As String, sDescription As String)
        If CInt(Scalar("SELECT COUNT(*) FROM WORK_STATUS WHERE QCODE=@P0", sQCode)) > 0 Then Return
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Using frm As frmWorkStatus = MainWindow.ClickItem(Main.cmdWorkStatus)
                ' an empty list opens on a blank new code already
                If frm.txtQCode.Text <> "" Then frm.cmdNew.PerformClick()
                frm.txtQCode.Text = sQCode
                frm.txtDescription.Text = sDescription
                frm.cmdSave.PerformClick()
                Assert.False(frm.cmdSave.Enabled, "work status not saved: " & String.Join(" | ", lstMsgs))
                frm.Close()
            End Using
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>Practice: the practice's name, NPI and tax id typed and saved, when it has no details yet.</summary>
    Public Sub EnterPracticeDetails(sName As String, sNPI As String, sTaxID As String)
        If CInt(Scalar("SELECT COUNT(*) FROM PRACTICE")) > 0 Then Return
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Using frm As frmPractice = MainWindow.ClickItem(Main.cmdPractice)
                frm.txtFullName.Text = sName
                frm.txtNPI.Text = sNPI
                frm.txtTaxID.Text = sTaxID
                frm.cmdSave.PerformClick()
                Assert.False(frm.cmdSave.Enabled, "practice not saved: " & String.Join(" | ", lstMsgs))
                frm.Close()
            End Using
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Report Designer: New Report, its options (name, available for Reports, Core and Favorite
    ''' ticked as asked, SQL) and the options' Save; returns its UID.
    ''' </summary>
    Public Function MakeMarkedReport(sName As String, sSQL As String, blnCore As Boolean, blnFavorite As Boolean) As Integer
        Dim tmr As Timer = Nothing
        TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Dim frm As frmReportDesigner = MainWindow.ClickItem(Main.cmdReportDesigner)
            Pump(300)
            frm.cmdNewReport.PerformClick()
            Pump(300)
            Dim frmOptions As frmReportOptions = frm.dicOpenReports.Values.Last().OptionsForm
            frmOptions.txtReportName.Text = sName
            frmOptions.cboReportAvailableFor.EditValue = "Reports"
            frmOptions.ckCore.Checked = blnCore
            frmOptions.ckFavorite.Checked = blnFavorite
            frmOptions.txtSQL.Text = sSQL
            frmOptions.cmdSave.PerformClick()
            Pump(200)
            frm.Close()
        Finally
            tmr.Dispose()
        End Try
        Return CInt(Scalar("SELECT UID FROM REPORT_HEADER WHERE NAME=@P0", sName))
    End Function

End Module
