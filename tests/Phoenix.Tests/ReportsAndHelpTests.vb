Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The Reports, Help and Window pages of the main window on a test practice (TestDatabase): a
''' report run from its Core Reports button, its ranges, the PDF export, About, Registration,
''' Security Center and the MDI tiling.
''' </summary>
Public Class ReportsAndHelpTests

    Private ReadOnly Property Main As frmMain2
        Get
            Return Global.Phoenix.My.MyProject.Forms.frmMain2
        End Get
    End Property

    ''' <summary>Shows the main window (its start timer off) so the MDI children it opens are shown.</summary>
    Private Sub ShowMain()
        TestDatabase.OpenPractice()
        Main.Show()
        Main.tmrGo.Enabled = False
    End Sub

    Private Shared Sub Pump()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Next
    End Sub

    ''' <summary>Two work statuses, RHFT and RHPT, for the reports to list, saved on Work Status.</summary>
    Private Sub AddWorkStatuses()
        TestDatabase.GrantAllRights()
        For Each sCode As String In {"RHFT", "RHPT"}
            SetupThroughScreens.AddWorkStatus(sCode, sCode)
        Next
    End Sub

    ''' <summary>A report on the Reports page listing the RH work statuses, made in the Report Designer; returns its UID.</summary>
    Private Function AddReport(sName As String, iCore As Integer, iFavorite As Integer, Optional aRanges As String() = Nothing) As Integer
        Return SetupThroughScreens.MakeReport(sName, "Reports", "SELECT QCODE, DESCRIPTION FROM WORK_STATUS WHERE QCODE LIKE 'RH%' ORDER BY QCODE", iCore = 1, iFavorite = 1, aRanges)
    End Function

    Private Function ReportRows(frm As frmPrintReports) As List(Of String)
        Dim rpt As DevExpress.XtraReports.UI.XtraReport = frm.docViewer.DocumentSource
        Return CType(rpt.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("QCODE").ToString).ToList()
    End Function

    ''' <summary>
    ''' The Core Reports button built from REPORT_HEADER opens the report; Run Report shows the
    ''' practice's rows in the preview and Export to PDF writes a PDF that pdftoppm renders. A
    ''' Favorite report gets a button in Favorite Reports only.
    ''' </summary>
    <Fact>
    Public Sub CoreReportButtonRunsReportAndExportsPdf()
        ShowMain()
        AddWorkStatuses()
        Dim iUID As Integer = AddReport("RH Core " & Guid.NewGuid.ToString("N").Substring(0, 6), 1, 0)
        Dim iFavorite As Integer = AddReport("RH Favorite " & Guid.NewGuid.ToString("N").Substring(0, 6), 0, 1)
        Main.LoadReportButtons()
        Dim lstCore As List(Of Object) = Main.rpgCoreReports.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).Select(Function(l) l.Item.Tag).ToList()
        Dim lstFavorite As List(Of Object) = Main.rpgFavoriteReports.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).Select(Function(l) l.Item.Tag).ToList()
        Assert.Contains("RPT_" & iUID, lstCore)
        Assert.DoesNotContain("RPT_" & iFavorite, lstCore)
        Assert.Contains("RPT_" & iFavorite, lstFavorite)

        Dim btn As DevExpress.XtraBars.BarItem = Main.rpgCoreReports.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink).First(Function(l) l.Item.Tag = "RPT_" & iUID).Item
        Using frm As frmPrintReports = MainWindow.ClickItem(btn)
            Assert.Equal(iUID, CInt(frm.barlupReport.EditValue))
            frm.cmdRunReport.PerformClick()
            Pump()
            Assert.Equal({"RHFT", "RHPT"}, ReportRows(frm))
            Assert.Equal(1, frm.docViewer.PageCount)

            Dim sFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SELRABEX", "PHX")
            Dim dteStart As Date = Now.AddSeconds(-1)
            Try
                frm.cmdExportToPDF.PerformClick()
            Catch ex As System.ComponentModel.Win32Exception
                ' The PDF is written; only opening it in the desktop's viewer failed (none here).
            End Try
            Dim sPdf As String = IO.Directory.GetFiles(sFolder, "Statements_*.pdf").Where(Function(s) IO.File.GetLastWriteTime(s) >= dteStart).Single()
            Dim sPng As String = IO.Path.Combine(IO.Path.GetTempPath(), "rh-" & Guid.NewGuid.ToString("N"))
            Using p As Process = Process.Start(New ProcessStartInfo("pdftoppm", "-png -r 30 -singlefile """ & sPdf & """ """ & sPng & """") With {.UseShellExecute = False})
                p.WaitForExit()
                Assert.Equal(0, p.ExitCode)
            End Using
            Assert.True(New IO.FileInfo(sPng & ".png").Length > 0)
            IO.File.Delete(sPng & ".png")
            IO.File.Delete(sPdf)
        End Using
    End Sub

    ''' <summary>
    ''' Quick Print of a report run from All Reports prints its rows on the machine's default printer
    ''' (README: CUPS with its PDF printer): the page lands as a PDF in the user's ~/PDF (cups-pdf's Out
    ''' folder), whose text holds the rows; the form stays open.
    ''' </summary>
    <Fact>
    Public Sub QuickPrintPrintsTheReportToThePrinter()
        ShowMain()
        AddWorkStatuses()
        Dim iUID As Integer = AddReport("RH Print " & Guid.NewGuid.ToString("N").Substring(0, 6), 0, 0)
        Dim sFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim lstBefore As String() = If(IO.Directory.Exists(sFolder), IO.Directory.GetFiles(sFolder), {})
        Using frm As frmPrintReports = MainWindow.ClickItem(Main.cmdPrintReports)
            frm.barlupReport.EditValue = iUID
            frm.cmdRunReport.PerformClick()
            Pump()
            frm.cmdQuickPrint.PerformClick()
            ' CUPS prints in the background: the PDF is waited for until its text reads whole.
            Dim sText As String = ""
            Dim dteUntil As Date = Now.AddSeconds(60)
            Do While Not sText.Contains("RHPT") AndAlso Now < dteUntil
                TestDatabase.Pump(500)
                For Each sPdf As String In If(IO.Directory.Exists(sFolder), IO.Directory.GetFiles(sFolder, "*.pdf"), {}).Except(lstBefore)
                    Using p As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & sPdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                        sText = p.StandardOutput.ReadToEnd()
                        p.WaitForExit()
                    End Using
                    If sText.Contains("RHPT") Then IO.File.Delete(sPdf)
                Next
            Loop
            Assert.Contains("QCODE", sText)
            Assert.Contains("RHFT", sText)
            Assert.Contains("RHPT", sText)
            Assert.True(frm.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' A text range made in the Report Designer shows its Include, From and To boxes on the report's
    ''' Filters tab. A value typed in From narrows the rows to it, a From-To pair to the rows between
    ''' (the BETWEEN clause kept), and Exclude leaves that pair's rows out.
    ''' </summary>
    <Fact>
    Public Sub TextRangeTypedFiltersRows()
        ShowMain()
        AddWorkStatuses()
        Dim iUID As Integer = AddReport("RH Range", 0, 0, {"Code|WORK_STATUS|QCODE"})
        Dim tmr As Timer = Nothing
        Dim lstAsked As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Using frm As frmPrintReports = MainWindow.ClickItem(Main.cmdPrintReports)
            frm.barlupReport.EditValue = iUID
            Pump()
            Dim lstText As List(Of DevExpress.XtraEditors.TextEdit) = frm.lcRanges.Controls.OfType(Of DevExpress.XtraEditors.TextEdit).Where(Function(c) c.GetType() Is GetType(DevExpress.XtraEditors.TextEdit)).ToList()
            Assert.Equal(2, lstText.Count)
            MainWindow.TypeInto(lstText(0), "RHPT")
            frm.cmdRunReport.PerformClick()
            Assert.Equal({"RHPT"}, ReportRows(frm))

            ' the run hides the ranges; Show Ranges brings them back
            frm.barCkShowRanges.EditValue = True
            Pump()
            MainWindow.TypeInto(lstText(0), "RHA")
            MainWindow.TypeInto(lstText(1), "RHG")
            frm.cmdRunReport.PerformClick()
            Assert.Equal({"RHFT"}, ReportRows(frm))

            frm.lcRanges.Controls.OfType(Of DevExpress.XtraEditors.ComboBoxEdit).Single().SelectedIndex = 1
            frm.cmdRunReport.PerformClick()
            Assert.Equal({"RHPT"}, ReportRows(frm))
        End Using

        ' two ranges filled: both conditions narrow the rows
        Dim iTwo As Integer = AddReport("RH Two Ranges", 0, 0, {"Code|WORK_STATUS|QCODE", "Description|WORK_STATUS|DESCRIPTION"})
        Using frm As frmPrintReports = MainWindow.ClickItem(Main.cmdPrintReports)
            frm.barlupReport.EditValue = iTwo
            Pump()
            Dim lstText As List(Of DevExpress.XtraEditors.TextEdit) = frm.lcRanges.Controls.OfType(Of DevExpress.XtraEditors.TextEdit).Where(Function(c) c.GetType() Is GetType(DevExpress.XtraEditors.TextEdit)).ToList()
            Assert.Equal(4, lstText.Count)
            MainWindow.TypeInto(lstText(0), "RHPT")
            lstText(2).EditValue = "RHPT"
            frm.cmdRunReport.PerformClick()
            Assert.Equal({"RHPT"}, ReportRows(frm))

            ' the Code range switched to multi-select with RHFT chosen (its From still RHPT): the run, which hides the ranges, filters by the token
            frm.barCkShowRanges.EditValue = True
            Pump()
            frm.lcRanges.Controls.OfType(Of DevExpress.XtraEditors.CheckEdit).First().Checked = True
            frm.lcRanges.Controls.OfType(Of DevExpress.XtraEditors.TokenEdit).First().EditValue = "RHFT"
            lstText(2).EditValue = "RHFT"
            frm.cmdRunReport.PerformClick()
            Assert.Equal({"RHFT"}, ReportRows(frm))
        End Using
        tmr.Dispose()
        Assert.Empty(lstAsked)
    End Sub

    ''' <summary>About shows the program's name and version; Registration opens as an MDI child with Save off.</summary>
    <Fact>
    Public Sub AboutAndRegistrationOpen()
        ShowMain()
        Using frm As frmAbout = MainWindow.ClickItem(Main.mnuAbout)
            Assert.Contains("Version " & Global.Phoenix.My.MyProject.Application.Info.Version.ToString, frm.lblInfo.Text)
        End Using
        Using frm As frmRegistrationInfo = MainWindow.ClickItem(Main.cmdRegistrationInfo)
            Assert.Same(Main, frm.MdiParent)
            Assert.False(frm.cmdSaveChanges.Enabled)
        End Using
    End Sub

    ''' <summary>Security Center lists the site's users and its tabs switch pages.</summary>
    <Fact>
    Public Sub SecurityCenterListsUsersAndSwitchesTabs()
        ShowMain()
        Using frm As frmSecurityCenter = MainWindow.ClickItem(Main.cmdSecurityCenter)
            Assert.Contains("ADMIN", CType(frm.gridMasterUsers.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("QCODE").ToString.ToUpper))
            frm.tabsTop.SelectedTabPage = frm.lcgMasterUserList
            Pump()
            Assert.True(frm.gridMasterUsers.Visible)
            Assert.False(frm.udPasswordLength.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Vertical tiles the MDI children side by side once the tab manager is detached; while it is
    ''' attached the children stay maximized.
    ''' </summary>
    <Fact>
    Public Sub WindowTilingOnlyWithoutTabs()
        ShowMain()
        Using frmB As New Form, frmC As New Form
            frmB.MdiParent = Main
            frmC.MdiParent = Main
            frmB.Show()
            frmC.Show()
            Main.cmdVertical.PerformClick()
            Assert.Equal(FormWindowState.Maximized, frmC.WindowState)
            Main.mdiTabManager.MdiParent = Nothing
            Try
                Main.cmdVertical.PerformClick()
                Pump()
                Assert.Equal(FormWindowState.Normal, frmB.WindowState)
                Assert.NotEqual(frmB.Left, frmC.Left)
                Assert.Equal(frmB.Top, frmC.Top)
            Finally
                Main.mdiTabManager.MdiParent = Main
            End Try
        End Using
    End Sub

End Class
