Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' Reports-page jobs on a test practice (TestDatabase): the Spreadsheets window, File Maker's Add
''' followed by navigation, and the Report Designer's Export Report and Import Report.
''' </summary>
Public Class ReportsJobsTests

    ''' <summary>All controls of a form, nested ones included.</summary>
    Private Shared Function AllControls(ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Types sFile into the name box of the next file dialog (Mono's DialogForm) and presses its Save (or Open) button.</summary>
    Private Sub AnswerFileDialog(sFile As String, Optional sButton As String = "Save")
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If frm.GetType.Name <> "DialogForm" Then Continue For
                                     Dim btnSave As Button = AllControls(frm).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = sButton)
                                     Dim cboName As ComboBox = AllControls(frm).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                                     If btnSave Is Nothing OrElse cboName Is Nothing Then Continue For
                                     tmr.Dispose()
                                     ' Save adds the file to Mono's ~/.recently-used list and fails on a list left
                                     ' broken (two programs writing it at once): such a list is dropped first.
                                     Dim sRecent As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".recently-used")
                                     Try
                                         If IO.File.Exists(sRecent) Then Call New Xml.XmlDocument().Load(sRecent)
                                     Catch ex As Xml.XmlException
                                         IO.File.Delete(sRecent)
                                     End Try
                                     ' The dialog opens on Desktop when its last folder (kept in ~/.mono) is gone, and
                                     ' refuses any file while ~/Desktop does not exist.
                                     IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
                                     cboName.Text = sFile
                                     btnSave.PerformClick()
                                     Return
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Spreadsheets opens an empty workbook as cells; values typed in are saved as xlsx through Save
    ''' As, and the window given that file shows them again in their cells.
    ''' </summary>
    <Fact>
    Public Sub SpreadsheetsTypesSavesAndReopensWorkbook()
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "sheet-" & Guid.NewGuid.ToString("N") & ".xlsx")
        Using frm As frmSpreadsheet = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdSheets)
            Assert.Equal("A", frm.flxCells.Columns(0).HeaderText)
            Assert.True(frm.flxCells.Rows.Cast(Of DataGridViewRow).All(Function(r) r.Cells.Cast(Of DataGridViewCell).All(Function(c) IsDBNull(c.Value) OrElse c.Value Is Nothing)))
            frm.flxCells.Rows(0).Cells(0).Value = "Patient"
            frm.flxCells.Rows(0).Cells(1).Value = "Balance"
            frm.flxCells.Rows(1).Cells(0).Value = "Smith"
            frm.flxCells.Rows(1).Cells(1).Value = 12.5
            AnswerFileDialog(sFile)
            frm.cmdSaveAs.PerformClick()
        End Using
        Assert.True(IO.File.Exists(sFile))
        Using stm As IO.Stream = IO.File.OpenRead(sFile), frm As New frmSpreadsheet(stm, Nothing)
            frm.Show()
            Assert.Equal("Patient", frm.flxCells.Rows(0).Cells(0).Value)
            Assert.Equal("Balance", frm.flxCells.Rows(0).Cells(1).Value)
            Assert.Equal("Smith", frm.flxCells.Rows(1).Cells(0).Value)
            Assert.Equal(12.5, CDbl(frm.flxCells.Rows(1).Cells(1).Value))
        End Using
        IO.File.Delete(sFile)
    End Sub

    ''' <summary>
    ''' After Add, the cleared record is unchanged: Save stays off and Next moves on without asking
    ''' to save first. A report is saved on the form first, so Add clears a shown record.
    ''' </summary>
    <Fact>
    Public Sub FileMakerAddThenNextAsksNothing()
        TestDatabase.OpenPractice()
        ' With the right to save, a changed record turns Save on.
        TestDatabase.GrantAllRights()
        Const sName As String = "ZZ Reports Jobs Add"
        Dim tmr As Timer = Nothing
        Using frm As New frmFileMaker
            frm.Show()
            Dim dteUntil As Date = Now.AddSeconds(30)
            Do While frm.tmrGo.Enabled AndAlso Now < dteUntil
                Application.DoEvents()
            Loop
            frm.cmdAdd.PerformClick()
            frm.txtReportName.Text = sName
            frm.cboReportAppliesTo.EditValue = "Transmit Claims"
            frm.txtSQL.Text = "SELECT UID, NAME FROM REPORT_HEADER"
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)

            frm.cmdAdd.PerformClick()
            Assert.Equal("", frm.txtReportName.Text)
            Assert.False(frm.cmdSave.Enabled)
            Dim lstAsked As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
            frm.cmdNext.PerformClick()
            frm.cmdLast.PerformClick()
            Assert.Empty(lstAsked)
            Assert.Equal(sName, frm.txtReportName.Text)
            frm.cmdDelete.PerformClick()
            tmr.Dispose()
        End Using
        Assert.Null(TestDatabase.Scalar("SELECT UID FROM REPORT_HEADER WHERE NAME = @P0", sName))
    End Sub

    ''' <summary>
    ''' Report Designer: a report opened from its list and exported with Export Report comes back
    ''' through Import Report as a new report beside it (renamed), with its query, layout and
    ''' ranges, and opens.
    ''' </summary>
    <Fact>
    Public Sub ExportedReportImportsAgain()
        TestDatabase.OpenPractice()
        TestDatabase.GrantAllRights()
        Const sName As String = "ZZ Export Import"
        Dim iUID As Integer = SetupThroughScreens.MakeReport(sName, "Reports", "SELECT QCODE FROM WORK_STATUS", aRanges:={"Code|WORK_STATUS|QCODE"})
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "report-" & Guid.NewGuid.ToString("N") & ".pxhrpt")
        Dim tmr As Timer = Nothing
        Dim lstAsked As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Dim iNew As Integer
        Using frm As frmReportDesigner = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdReportDesigner)
            ' as a double-click on its row in the report list does
            frm.LoadReport(iUID)
            AnswerFileDialog(sFile)
            frm.cmdExportReport.PerformClick()
            AnswerFileDialog(sFile, "Open")
            frm.cmdImportReport.PerformClick()
            Pump(300)
            tmr.Dispose()
            iNew = CInt(If(Scalar("SELECT UID FROM REPORT_HEADER WHERE NAME=@P0", sName & " (1)"), -1))
            Assert.True(iNew > -1, String.Join(" | ", lstAsked))
            Assert.Equal("SELECT QCODE FROM WORK_STATUS", frm.dicOpenReports(iNew).OptionsForm.txtSQL.Text)
        End Using
        IO.File.Delete(sFile)
        Assert.Equal(Scalar("SELECT LAYOUT_XML FROM REPORT_HEADER WHERE UID=@P0", iUID), Scalar("SELECT LAYOUT_XML FROM REPORT_HEADER WHERE UID=@P0", iNew))
        Assert.Equal("[WORK_STATUS].[QCODE]", Scalar("SELECT RANGE_FIELD FROM REPORT_RANGES WHERE REPORT_UID=@P0", iNew))
    End Sub

End Class
