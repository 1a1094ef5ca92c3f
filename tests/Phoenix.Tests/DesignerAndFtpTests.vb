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

    Private Function Scalar(sSQL As String, ParamArray oValues() As Object) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            For i As Integer = 0 To oValues.Length - 1
                cmd.Parameters.AddWithValue("@P" & i, oValues(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' The Report Designer lists the XML reports on its home tab; Load opens the focused one in a
    ''' design tab showing its rows, with its options form, and Save writes the layout back to
    ''' REPORT_HEADER through the options form's own save.
    ''' </summary>
    <Fact>
    Public Sub ReportDesignerOpensReportAndSavesLayout()
        TestDatabase.OpenPractice()
        Scalar("IF NOT EXISTS (SELECT 1 FROM WORK_STATUS WHERE QCODE = 'RDFT') INSERT INTO WORK_STATUS (QCODE, DESCRIPTION) VALUES ('RDFT', 'RDFT')")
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
            Process.Start("import", "-window root /tmp/dsg/a.png").WaitForExit()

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
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ScratchFtp()
        TestDatabase.OpenPractice()
        Scalar("IF NOT EXISTS (SELECT 1 FROM PHX_SHARED.dbo.FILE_TYPES WHERE QCODE = 'PHXFT') INSERT INTO PHX_SHARED.dbo.FILE_TYPES (QCODE, DESCRIPTION) VALUES ('PHXFT', 'Test Claims')")
        Dim iHdr As Integer = CInt(Scalar("INSERT INTO EDI_HEADER (CX_NAME) VALUES ('Local SFTP'); SELECT SCOPE_IDENTITY()"))
        Scalar("INSERT INTO EDI_DETAIL (EDI_UID, FILE_TYPE, COMM_METHOD, ADDRESS, PORT, USER_NAME, PASSWORD, UPLOAD_PATH) VALUES (@P0, 'PHXFT', 0, '127.0.0.1', 2222, 'phxtry', 'phxtry-pw', '/home/phxtry')", iHdr)
        Dim iHdr2 As Integer = CInt(Scalar("INSERT INTO EDI_HEADER (CX_NAME) VALUES ('Local FTP'); SELECT SCOPE_IDENTITY()"))
        Scalar("INSERT INTO EDI_DETAIL (EDI_UID, FILE_TYPE, COMM_METHOD, ADDRESS, PORT, USER_NAME, PASSWORD, UPLOAD_PATH) VALUES (@P0, 'PHXFT', 2, '127.0.0.1', 2121, 'phxtry', 'phxtry-pw', '/home/phxtry')", iHdr2)
        Main.Show()
        Main.tmrGo.Enabled = False
        Main.SetPracticeState(True)
        Pump()
        Main.mnuFTPShowLargeStatus.PerformClick()
        Pump()
        Main.mnuFTPShowSettings.PerformClick()
        Pump()
        Process.Start("import", "-window root /tmp/dsg/f1.png").WaitForExit()
        Console.WriteLine("items: " & String.Join("|", Main.cboServer.Items.Cast(Of Object)))
        Main.cboServer.SelectedIndex = 0
        Pump()
        Console.WriteLine("type " & Main.cboFTPType.SelectedIndex & " enabled " & Main.cmdConnect.Enabled & " addr " & Main.txtFTPAddress.Text)
        Main.cmdConnect.PerformClick()
        Pump()
        Console.WriteLine("status: " & String.Join(" / ", Main.lstStatus.Items.Cast(Of Object)))
        Console.WriteLine("remote: " & String.Join(" / ", Main.lsvRemoteFiles.Items.Cast(Of ListViewItem).Select(Function(x) x.Text)))
        Process.Start("import", "-window root /tmp/dsg/f2.png").WaitForExit()
        Main.cmdConnect.PerformClick()
        Main.cboServer.SelectedIndex = 1
        Pump()
        Console.WriteLine("type " & Main.cboFTPType.SelectedIndex & " enabled " & Main.cmdConnect.Enabled & " addr " & Main.txtFTPAddress.Text & " btn " & Main.cmdConnect.Text)
        Main.cmdConnect.PerformClick()
        Pump()
        Console.WriteLine("status: " & String.Join(" / ", Main.lstStatus.Items.Cast(Of Object)))
        Console.WriteLine("remote: " & String.Join(" / ", Main.lsvRemoteFiles.Items.Cast(Of ListViewItem).Select(Function(x) x.Text)))
        Process.Start("import", "-window root /tmp/dsg/f3.png").WaitForExit()
    End Sub

End Class
