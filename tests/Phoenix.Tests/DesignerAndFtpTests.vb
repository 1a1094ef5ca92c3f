Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The Report Designer (Reports page) and the status bar / FTP flyout of the main window on a
''' test practice (TestDatabase).
''' </summary>
Public Class DesignerAndFtpTests

    Private ReadOnly Property Main As frmMain2
        Get
            Return Global.Phoenix.My.MyProject.Forms.frmMain2
        End Get
    End Property

    Private Shared Sub Pump()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Next
    End Sub

    ''' <summary>
    ''' The Report Designer lists the XML reports on its home tab; Load opens the focused one in a
    ''' design tab showing its rows, with its options form, and Save writes the layout back to
    ''' REPORT_HEADER through the options form's own save.
    ''' </summary>
    <Fact>
    Public Sub ReportDesignerOpensReportAndSavesLayout()
        TestDatabase.GrantAllRights()
        SetupThroughScreens.AddWorkStatus("RDFT", "RDFT")
        ' Written by SQL: a layout with a label bound to [QCODE] is drawn on the designer's surface,
        ' which the DevExpress stand-in renders but lets no one draw on.
        Dim sName As String = "RD Layout " & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim iUID As Integer = CInt(Scalar("INSERT INTO REPORT_HEADER (NAME, REPORT_TYPE, AVAILABILITY, SQL, LAYOUT_XML) VALUES (@P0, 'XML', 'Reports', 'SELECT QCODE FROM WORK_STATUS WHERE QCODE = ''RDFT''', @P1); SELECT SCOPE_IDENTITY()",
                                          sName, "<Report DisplayName=""Old"" Name=""rpt""><Band Kind=""Detail"" HeightF=""25""><Label Name=""lblCode"" Text=""[QCODE]"" X=""0"" Y=""0"" W=""100"" H=""25"" Font="""" /></Band></Report>"))

        Dim frm As frmReportDesigner = MainWindow.ClickItem(Main.cmdReportDesigner)
        Try
            Pump()
            Dim tbl As DataTable = frm.frmHomeTab.gridReports.DataSource
            frm.frmHomeTab.viewReports.FocusedRowHandle = tbl.Rows.IndexOf(tbl.Select("UID = " & iUID)(0))
            frm.cmdLoadReport.PerformClick()
            Pump()

            Dim oSession As OpenReportSession = frm.dicOpenReports(iUID)
            Assert.Equal(sName & " - Design", frm.ActiveMdiChild.Text)
            Assert.Equal(sName & " - Options", oSession.OptionsForm.Text)
            Assert.False(frm.cmdSaveReport.Enabled)

            ' Renamed and saved in its options form: the name and the layout reach REPORT_HEADER.
            oSession.OptionsForm.txtReportName.Text = sName & " B"
            oSession.OptionsForm.cmdSave.PerformClick()
            Assert.Equal(sName & " B", Scalar("SELECT NAME FROM REPORT_HEADER WHERE UID = @P0", iUID))
            Dim sXML As String = Scalar("SELECT LAYOUT_XML FROM REPORT_HEADER WHERE UID = @P0", iUID)
            Assert.Contains("DisplayName=""" & sName & " B - Design""", sXML)
            Assert.Contains("Text=""[QCODE]""", sXML)
            Assert.Equal(sName & " B - Design", oSession.DesignTab.Text)

            ' The data source it reassigned marks the report changed; the designer's Save writes it.
            Assert.True(frm.cmdSaveReport.Enabled)
            Scalar("UPDATE REPORT_HEADER SET LAYOUT_XML = NULL WHERE UID = @P0", iUID)
            frm.cmdSaveReport.PerformClick()
            Assert.Contains("Text=""[QCODE]""", Scalar("SELECT LAYOUT_XML FROM REPORT_HEADER WHERE UID = @P0", iUID).ToString)

            ' Views tab: Add, the view's instructions, Save View: the view is created and listed.
            oSession.OptionsForm.Activate()
            oSession.OptionsForm.tabsOptions.SelectedTabPage = oSession.OptionsForm.lcgViews
            oSession.OptionsForm.cmdAddView.PerformClick()
            Pump()
            oSession.OptionsForm.txtViewSQL.Text = "CREATE VIEW vw_rdft AS SELECT QCODE FROM WORK_STATUS"
            oSession.OptionsForm.cmdSaveView.PerformClick()
            Assert.Equal("RDFT", Scalar("SELECT QCODE FROM vw_rdft WHERE QCODE = 'RDFT'"))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM REPORT_VIEWS WHERE REPORT_UID = @P0", iUID)))

            ' Delete Report on its row in the list (confirmed): its view rows go with it.
            Dim tmr As Timer = Nothing
            TestDatabase.AnswerMessageBoxes(tmr)
            tbl = frm.frmHomeTab.gridReports.DataSource
            frm.frmHomeTab.viewReports.FocusedRowHandle = tbl.Rows.IndexOf(tbl.Select("UID = " & iUID)(0))
            frm.cmdDeleteReport.PerformClick()
            Pump()
            tmr.Dispose()
            Assert.Null(Scalar("SELECT UID FROM REPORT_HEADER WHERE UID = @P0", iUID))
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM REPORT_VIEWS WHERE REPORT_UID = @P0", iUID)))
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Two reports open: Edit SQL leaves each tagged with its own UID; the designer's Save, clicked
    ''' while one report's options form is in front but the other report's design tab was the last
    ''' one worked on, stores that design tab's layout under its own report and leaves the other
    ''' report's layout as it was.
    ''' </summary>
    <Fact>
    Public Sub ReportDesignerSavesLayoutUnderItsOwnReport()
        TestDatabase.GrantAllRights()
        ' Written by SQL, as above: the stand-in's design surface lets no one draw the labels.
        Dim sName As String = "RD Pair " & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim iA As Integer = CInt(Scalar("INSERT INTO REPORT_HEADER (NAME, REPORT_TYPE, AVAILABILITY, SQL, LAYOUT_XML) VALUES (@P0, 'XML', 'Reports', 'SELECT QCODE FROM WORK_STATUS', @P1); SELECT SCOPE_IDENTITY()",
                                       sName & " A", "<Report DisplayName=""A"" Name=""rpt""><Band Kind=""Detail"" HeightF=""25""><Label Name=""lblCode"" Text=""[QCODE]"" X=""0"" Y=""0"" W=""100"" H=""25"" Font="""" /></Band></Report>"))
        Dim iB As Integer = CInt(Scalar("INSERT INTO REPORT_HEADER (NAME, REPORT_TYPE, AVAILABILITY, SQL, LAYOUT_XML) VALUES (@P0, 'XML', 'Reports', 'SELECT QCODE FROM WORK_STATUS', @P1); SELECT SCOPE_IDENTITY()",
                                       sName & " B", "<Report DisplayName=""B"" Name=""rpt""><Band Kind=""Detail"" HeightF=""25""><Label Name=""lblTitle"" Text=""Report B"" X=""0"" Y=""0"" W=""100"" H=""25"" Font="""" /></Band></Report>"))
        Dim sLayoutB As String = Scalar("SELECT LAYOUT_XML FROM REPORT_HEADER WHERE UID = @P0", iB)

        Dim frm As frmReportDesigner = MainWindow.ClickItem(Main.cmdReportDesigner)
        Try
            Pump()
            Dim tbl As DataTable = frm.frmHomeTab.gridReports.DataSource
            For Each iUID As Integer In {iA, iB}
                frm.frmHomeTab.viewReports.FocusedRowHandle = tbl.Rows.IndexOf(tbl.Select("UID = " & iUID)(0))
                frm.cmdLoadReport.PerformClick()
                Pump()
            Next
            Dim oA As OpenReportSession = frm.dicOpenReports(iA)
            Dim oB As OpenReportSession = frm.dicOpenReports(iB)
            ' Edit SQL, clicked with both open, leaves each report tagged with its own UID
            frm.cmdEditSQL.PerformClick()
            Assert.Equal(iA, CInt(oA.Report.Tag))
            Assert.Equal(iB, CInt(oB.Report.Tag))

            ' A's design tab worked on (its options saved reassign its data source: changed),
            ' then B's options form brought to the front.
            oA.DesignTab.Activate()
            Pump()
            oA.OptionsForm.cmdSave.PerformClick()
            oB.OptionsForm.Activate()
            Pump()
            Assert.Same(oB.OptionsForm, frm.ActiveMdiChild)
            Assert.Same(oA.Report, frm.rptDesigner.ActiveDesignPanel.Report)
            Assert.True(frm.cmdSaveReport.Enabled)

            frm.cmdSaveReport.PerformClick()
            Assert.Equal(sLayoutB, Scalar("SELECT LAYOUT_XML FROM REPORT_HEADER WHERE UID = @P0", iB))
            Assert.Equal(sName & " B", Scalar("SELECT NAME FROM REPORT_HEADER WHERE UID = @P0", iB))
            Assert.Contains("Text=""[QCODE]""", Scalar("SELECT LAYOUT_XML FROM REPORT_HEADER WHERE UID = @P0", iA).ToString)
        Finally
            frm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A server that greets every connection as an FTP server and refuses every login; returns its port.
    ''' </summary>
    Private Function StartRefusingFtpServer() As Integer
        Dim oListener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oListener.Start()
        Dim oThread As New Threading.Thread(Sub()
                                                 Do
                                                     Using oClient As Net.Sockets.TcpClient = oListener.AcceptTcpClient()
                                                         Dim oStream As New IO.StreamReader(oClient.GetStream())
                                                         Dim oWriter As New IO.StreamWriter(oClient.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
                                                         oWriter.WriteLine("220 ready")
                                                         Do While oStream.ReadLine() IsNot Nothing
                                                             oWriter.WriteLine("530 Login incorrect.")
                                                         Loop
                                                     End Using
                                                 Loop
                                             End Sub) With {.IsBackground = True}
        oThread.Start()
        Return CType(oListener.LocalEndpoint, Net.IPEndPoint).Port
    End Function

    ''' <summary>
    ''' The status bar's small status and its settings pane show the FTP flyout; an EDI connection
    ''' chosen there fills the settings, and Connect reaches the connection's address (not the
    ''' caption the chooser shows) and reports the refused login in the status list.
    ''' </summary>
    <Fact>
    Public Sub FtpFlyoutConnectsToChosenEdiConnection()
        TestDatabase.GrantAllRights()
        Dim iPort As Integer = StartRefusingFtpServer()
        Dim sName As String = "FTP " & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' the connection saved on EDI Connections, for the seeded file type 837P
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = TestDatabase.AnswerMessageBoxes(tmrAnswer)
        Using frmEDI As frmEDIConnection = MainWindow.ClickItem(Main.cmdEDIConnections)
            Pump()
            frmEDI.cmdAdd.PerformClick()
            frmEDI.lupFileType.EditValue = "837P"
            frmEDI.txtQCode.Text = sName.Replace(" ", "")
            frmEDI.txtConnectionName.Text = sName
            frmEDI.cboCommMethod.SelectedIndex = 2
            frmEDI.txtCommunicationsAddress.Text = "127.0.0.1"
            frmEDI.txtCommunicationsPort.Text = CStr(iPort)
            frmEDI.txtUserName.Text = "phx"
            frmEDI.txtPassword.Text = "wrong"
            frmEDI.cmdSave.PerformClick()
            Pump()
            frmEDI.Close()
        End Using
        tmrAnswer.Dispose()
        Assert.Empty(lstMsgs)
        Main.Show()
        Main.tmrGo.Enabled = False
        Main.SetPracticeState(True)

        Main.mnuFTPShowStatus.PerformClick()
        Main.mnuFTPShowSettings.PerformClick()
        Pump()
        Try
            Assert.True(Main.flyPanelInterop.Visible)
            Assert.False(Main.splitFTPSettings.Collapsed)
            Main.cboServer.SelectedIndex = Main.cboServer.Items.IndexOf(sName & " - Professional Claims (837P)")
            Assert.Equal("127.0.0.1", Main.txtFTPAddress.Text)
            Assert.Equal("FTP", Main.cboFTPType.Text)
            Assert.True(Main.cmdConnect.Enabled)

            Main.cmdConnect.PerformClick()
            Dim lstStatus As List(Of String) = Main.lstStatus.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList()
            Assert.Contains("Connection Successful", lstStatus)
            Assert.DoesNotContain("Login Successful", lstStatus)
            Assert.Equal("Connect", Main.cmdConnect.Text)
        Finally
            Main.mnuFTPShowStatus.PerformClick()
        End Try

        ' Transmit Claims' settings: the same connection chosen there, Test Connect reaches its
        ' address and port over plain FTP and reports the refused login
        Using frmXmit As frmTransmit = CType(MainWindow.ClickItem(Main.cmdTransmit), frmTransmit)
            Pump()
            frmXmit.tabsEDIConnectionInfo.SelectedTabPage = frmXmit.lcgSettings
            Pump()
            frmXmit.cboEDIConnection.SelectedIndex = frmXmit.cboEDIConnection.Properties.Items.IndexOf(sName & " - Professional Claims (837P)")
            Assert.Equal("127.0.0.1", frmXmit.txtFTPAddress.Text)
            Assert.Equal("FTP", frmXmit.cboFTPType.Text)
            Assert.True(frmXmit.cmdConnect.Enabled)
            frmXmit.cmdConnect.PerformClick()
            Dim lstXmit As List(Of String) = frmXmit.lstStatus.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList()
            Assert.Contains("Connection Successful", lstXmit)
            Assert.DoesNotContain("Login Successful", lstXmit)
            Assert.Equal("Test Connect", frmXmit.cmdConnect.Text)
        End Using
    End Sub

End Class
