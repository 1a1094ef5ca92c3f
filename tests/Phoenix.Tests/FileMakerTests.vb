Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' File Maker (frmFileMaker) on a test practice (TestDatabase): its one-time loader and its
''' add, save and delete, through the form's own buttons.
''' </summary>
Public Class FileMakerTests

    ''' <summary>Shows the form and lets tmrGo's one-time load run.</summary>
    Private Function OpenFileMaker() As frmFileMaker
        Dim frm As New frmFileMaker
        frm.Show()
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do While frm.tmrGo.Enabled AndAlso Now < dteUntil
            Application.DoEvents()
        Loop
        Assert.False(frm.tmrGo.Enabled)
        Return frm
    End Function

    ''' <summary>Answers the next message box with the button named sButton.</summary>
    Private Sub AnswerMessageBox(sButton As String)
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms
                                     For Each ctl As Control In frm.Controls
                                         If TypeOf ctl Is Button AndAlso ctl.Text.Replace("&", "") = sButton Then
                                             tmr.Dispose()
                                             CType(ctl, Button).PerformClick()
                                             Return
                                         End If
                                     Next
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    Private Function Scalar(sSQL As String, sName As String) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@NAME", sName)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' tmrGo fills the report table with the FILE reports in name order and shows the first with
    ''' its sections and the fields of its query; the navigator reaches the last. The reports are
    ''' made on their screens: two by File Maker, one of another type by the Report Designer.
    ''' </summary>
    <Fact>
    Public Sub LoadShowsFirstReportAndFillsTable()
        TestDatabase.GrantAllRights()
        SetupThroughScreens.MakeFileForm("FM Load B", "837P", "SELECT QCODE FROM EDI_HEADER", {})
        SetupThroughScreens.MakeFileForm("FM Load A", "837P", "SELECT UID, CX_NAME FROM EDI_HEADER", {New String() {"Header", "", "0", "[CX_NAME]"}})
        SetupThroughScreens.MakeReport("FM Load Other Type", "Claims", "SELECT UID FROM REPORT_HEADER")
        ' The report added by the other test (named ZZ...) sorts last, and is gone when it passes.
        Dim sFirst As String = Scalar("SELECT TOP 1 NAME FROM REPORT_HEADER WHERE REPORT_TYPE='FILE' ORDER BY NAME", "")
        Dim sLast As String = Scalar("SELECT TOP 1 NAME FROM REPORT_HEADER WHERE REPORT_TYPE='FILE' ORDER BY NAME DESC", "")

        Using frm As frmFileMaker = OpenFileMaker()
            Assert.Equal(sFirst, frm.txtReportName.Text)
            Assert.Equal(1, frm.flxSections.Rows.Count)
            Assert.Contains("[CX_NAME]", frm.lstFields.Items.Cast(Of Object).Select(Function(o) o.ToString))
            Assert.False(frm.cmdSave.Enabled)
            frm.cmdLast.PerformClick()
            Assert.Equal(sLast, frm.txtReportName.Text)
            frm.cmdFirst.PerformClick()
            Assert.Equal(sFirst, frm.txtReportName.Text)
        End Using
    End Sub

    ''' <summary>
    ''' A report added with a name, an Applies To, SQL and one section is saved as a FILE report with
    ''' its section, reopens with them, and Delete removes the header and the section.
    ''' </summary>
    <Fact>
    Public Sub AddSaveReopenDelete()
        TestDatabase.OpenPractice()
        ' File Maker lists its reports by name: this one sorts after the reports other tests leave, so Last shows it
        Const sName As String = "ZZZ File Maker Add"
        Using frm As frmFileMaker = OpenFileMaker()
            frm.cmdAdd.PerformClick()
            frm.txtReportName.Text = sName
            frm.cboReportAppliesTo.EditValue = "Transmit Claims"
            frm.txtSQL.Text = "SELECT UID, NAME FROM REPORT_HEADER"
            Assert.Contains("[NAME]", frm.lstFields.Items.Cast(Of Object).Select(Function(o) o.ToString))
            frm.cmdAddSection.PerformClick()
            Application.DoEvents()
            frm.LayoutControlSections.Controls.Find("txtSectionText_" & frm.flxSections.Rows(0).Cells(frm.colSectionKey.Index).Value, True)(0).Text = "[NAME]"
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
        End Using

        Dim iUID As Integer = CInt(Scalar("SELECT UID FROM REPORT_HEADER WHERE NAME=@NAME AND REPORT_TYPE='FILE'", sName))
        Assert.Equal("[NAME]", Scalar("SELECT SECTION_TEXT FROM REPORT_DETAILS WHERE REPORT_UID=(SELECT UID FROM REPORT_HEADER WHERE NAME=@NAME)", sName))

        Using frm As frmFileMaker = OpenFileMaker()
            frm.cmdLast.PerformClick()
            Assert.Equal(sName, frm.txtReportName.Text)
            Assert.Equal(1, frm.flxSections.Rows.Count)
            AnswerMessageBox("Yes")
            frm.cmdDelete.PerformClick()
            Assert.NotEqual(sName, frm.txtReportName.Text)
        End Using
        Assert.Null(Scalar("SELECT UID FROM REPORT_HEADER WHERE NAME=@NAME", sName))
        Assert.Null(Scalar("SELECT UID FROM REPORT_DETAILS WHERE REPORT_UID=" & iUID, sName))
    End Sub

    ''' <summary>
    ''' A section row of a saved form clicked with the mouse is given Group Section By, saved and
    ''' read back.
    ''' </summary>
    <Fact>
    Public Sub SavedFormSectionClickedTakesGroupBy()
        TestDatabase.GrantAllRights()
        Dim iForm As Integer = SetupThroughScreens.MakeFileForm("FM Sections Group By", "837P", "SELECT QCODE FROM EDI_HEADER", {New String() {"Header", "", "0", "ISA~"}, New String() {"Trailer", "", "0", "IEA~"}})
        Dim frm As frmFileMaker = CType(MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdFileMaker), frmFileMaker)
        Try
            Do While frm.tmrGo.Enabled
                Pump(20)
            Loop
            For i As Integer = 1 To 20
                If frm.txtReportName.Text = "FM Sections Group By" Then Exit For
                frm.cmdNext.PerformClick()
            Next
            frm.cmdSections.Checked = True
            Pump(300)
            Dim rect As Drawing.Rectangle = frm.flxSections.GetCellDisplayRectangle(frm.colSectionName.Index, 1, True)
            Dim pt As Drawing.Point = frm.flxSections.PointToScreen(New Drawing.Point(rect.X + 5, rect.Y + rect.Height \ 2))
            Process.Start("xdotool", "mousemove " & pt.X & " " & pt.Y & " click 1").WaitForExit()
            Pump(500)
            Assert.Equal(1, frm.flxSections.SelectedRows(0).Index)
            frm.cboGroupByField.EditValue = "{END OF FILE}"
            frm.cmdSave.PerformClick()
        Finally
            frm.Close()
        End Try
        Assert.Equal("{END OF FILE}", Scalar("SELECT GROUP_BY FROM REPORT_DETAILS WHERE SECTION_NAME='Trailer' AND REPORT_UID=" & iForm, ""))
    End Sub

    ''' <summary>
    ''' A File Maker form makes its file from a bill, as Charges and Payments transmits it: the
    ''' form (its SQL, sections and EDI connection, made on File Maker) is the payer's electronic
    ''' claim form (Insurance); the bill is saved (Charges and Payments) and its Transmit, Primary
    ''' runs the form's SQL for the bill and writes the file where the form's own connection keeps
    ''' copies (EDI Connections), stored in ANSI_FILES. Another 837P connection made first does not
    ''' take the file.
    ''' </summary>
    <Fact>
    Public Sub DefinitionMakesItsFileFromTheBill()
        TestDatabase.GrantAllRights()
        SetupThroughScreens.lstBoxes.Clear()
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "fm-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sFolder)
        SetupThroughScreens.MakeEdiConnection("FMOTHER", "Other clearinghouse", "PHXTEST", "837P", "", "22", "", "")
        Dim iProv As Integer = SetupThroughScreens.MakeProvider("FMDOC", "File", "Maker", "1234567893", "123456789")
        Dim iCode As Integer = SetupThroughScreens.MakeTransactionCode("FMOV", "Office visit", 0, "99214", 80D)
        SetupThroughScreens.MakeDiagnosis("J01.9", "Acute sinusitis")
        modExpensiveTables.LoadDxCodesAsync()

        Dim tmr As Timer = Nothing
        Dim lstBoxes As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        Try
            ' the form's connection keeps a copy of each file in the folder and sends nothing
            Dim frmEdi As frmEDIConnection = CType(MainWindow.ClickItem(frmMain.cmdEDIConnections), frmEDIConnection)
            frmEdi.Activate()
            Pump(300)
            frmEdi.cmdAdd.PerformClick()
            frmEdi.txtQCode.Text = "FMCOPY"
            frmEdi.txtConnectionName.Text = "File Maker copies"
            frmEdi.lupFileType.EditValue = "837P"
            frmEdi.cboFileOptions.SelectedIndex = 1
            frmEdi.txtFilePath.EditValue = sFolder
            frmEdi.txtRename.Text = "FM####.txt"
            frmEdi.cmdSave.PerformClick()
            Pump(300)
            frmEdi.Close()
            Dim iEdi As Integer = CInt(Scalar("SELECT UID FROM EDI_HEADER WHERE QCODE=@NAME", "FMCOPY"))

            Dim frm As frmFileMaker = CType(MainWindow.ClickItem(frmMain.cmdFileMaker), frmFileMaker)
            Dim dteUntil As Date = Now.AddSeconds(30)
            Do While frm.tmrGo.Enabled AndAlso Now < dteUntil
                Pump(20)
            Loop
            frm.cmdAdd.PerformClick()
            frm.txtReportName.Text = "FMX Claim File"
            frm.cboReportAppliesTo.EditValue = "Transmit Claims"
            frm.lupFileType.EditValue = "837P"
            frm.lupEDIConnections.EditValue = iEdi
            frm.txtSQL.Text = "SELECT * FROM (SELECT BH.BILLING, P.LNAME, P.FNAME, PR.LAST_NAME AS PROV_LAST, PR.FIRST_NAME AS PROV_FIRST, PR.NPI, BD.ITEM_ORDER, BD.CPT, CONVERT(DECIMAL(10,2), BD.AMOUNT) AS AMOUNT FROM BILLING_HEADER BH " &
                "INNER JOIN PATIENT P ON P.UID = BH.PTID INNER JOIN PROVIDER PR ON PR.UID = BH.PROVIDER INNER JOIN BILLING_DETAIL BD ON BD.BILLING = BH.BILLING AND BD.CPT <> '') AS CLAIM_LINES"
            For Each aSection As String() In {New String() {"{START OF FILE}", "0", "ISA*00*          *00*          *ZZ*PHXTEST        *ZZ*TRYCH          *{DATEFORMAT(NOW,""yyMMdd"")}*{DATEFORMAT(NOW,""HHmm"")}*^*00501*{BATCH_ID}*0*T*:~GS*HC*PHXTEST*TRYCH*{DATEFORMAT(NOW,""yyyyMMdd"")}*{DATEFORMAT(NOW,""HHmm"")}*{BATCH_ID}*X*005010X222A1~ST*837*0001*005010X222A1~NM1*85*2*[PROV_LAST]*[PROV_FIRST]****XX*[NPI]~HL*1**20*1~"},
                                              New String() {"[BILLING]", "1", "HL*2*1*22*0~NM1*IL*1*[LNAME]*[FNAME]~CLM*[BILLING]~"},
                                              New String() {"", "0", "LX*[ITEM_ORDER]~SV1*HC:[CPT]*[AMOUNT]*UN*1~"},
                                              New String() {"{END OF FILE}", "0", "SE*0*0001~GE*1*{BATCH_ID}~IEA*1*{BATCH_ID}~"}}
                frm.cmdAddSection.PerformClick()
                Application.DoEvents()
                Dim row As DataGridViewRow = frm.flxSections.Rows(frm.flxSections.Rows.Count - 1)
                row.Cells(frm.colSectionGroupBy.Index).Value = aSection(0)
                row.Cells(frm.colSectionGroupOption.Index).Value = CInt(aSection(1))
                frm.LayoutControlSections.Controls.Find("txtSectionText_" & row.Cells(frm.colSectionKey.Index).Value, True)(0).Text = aSection(2)
            Next
            frm.cmdSave.PerformClick()
            frm.Close()
            Dim iForm As Integer = CInt(Scalar("SELECT UID FROM REPORT_HEADER WHERE NAME=@NAME AND REPORT_TYPE='FILE'", "FMX Claim File"))
            Assert.Equal(iEdi, CInt(Scalar("SELECT EDI_CONNECTION FROM REPORT_HEADER WHERE NAME=@NAME", "FMX Claim File")))

            Dim iIns As Integer = SetupThroughScreens.MakeInsurance("FMINS", "Maker Health", "9 Payer Way", "Chicago", "IL", "60601", "FMH01", iForm)
            Dim iPt As Integer = SetupThroughScreens.MakePatient("Maker", "Fay", New Date(1980, 2, 3), 1, "1 Main St", "Springfield", "IL", "62701", iIns, "FMH123")
            dteUntil = Now.AddSeconds(10)
            Do While (g_tblDxCodes Is Nothing OrElse g_tblDxCodes.Select("QCODE='J01.9'").Length = 0) AndAlso Now < dteUntil
                Pump(50)
            Loop

            Dim frmBill As frmBilling = CType(MainWindow.ClickItem(frmMain.cmdChargesAndPayments), frmBilling)
            Try
                Pump(500)
                frmBill.lupPatient.EditValue = iPt
                frmBill.lupProvider.EditValue = iProv
                frmBill.lupPrimaryInsurance.EditValue = iIns
                frmBill.txtPrimaryID.Text = "FMH123"
                frmBill.tknDxCodes.EditValue = "J01.9"
                frmBill.gridDetails.Controls.OfType(Of DataGridView)().First().AllowUserToAddRows = False
                frmBill.viewDetails.AddNewRow()
                frmBill.viewDetails.SetRowCellValue(0, "TRANSACTION_CODE", iCode)
                frmBill.viewDetails.SetRowCellValue(0, "POS", "11")
                frmBill.viewDetails.UpdateCurrentRow()
                frmBill.cmdSave.PerformClick()
                Pump(300)
                Dim iBill As Integer = CInt(frmBill.txtBilling.Text)
                Assert.Equal("Primary - FMX Claim File", frmBill.cmdXMitPrimary.Text)
                ' Transmit's arrow drops its list of claim buttons down; Primary transmits
                frmBill.cmdTransmit.ShowDropDown()
                Pump(100)
                frmBill.cmdXMitPrimary.PerformClick()
                Pump(300)

                Dim sFile As String = IO.Directory.GetFiles(sFolder).Single()
                Dim sName As String = IO.Path.GetFileName(sFile)
                Dim sClaim As String = IO.File.ReadAllText(sFile)
                Assert.Matches("^FM\d{4}\.txt$", sName)
                Assert.StartsWith("ISA*00*", sClaim)
                Assert.Contains("NM1*85*1*MAKER*FILE****XX*1234567893~", sClaim)
                Assert.Contains("NM1*IL*1*MAKER*FAY~" & vbCrLf & "CLM*" & iBill & "*80.00~" & vbCrLf & "LX*1~" & vbCrLf & "SV1*HC:99214*80.00*UN*1~", sClaim)
                Assert.EndsWith("IEA*1*" & Convert.ToString(Scalar("SELECT BATCHID FROM ANSI_FILES WHERE FILE_NAME=@NAME", sName)) & "~" & vbCrLf, sClaim)
                Assert.Equal(sClaim.Replace(vbCrLf, ""), Scalar("SELECT FILE_TEXT FROM ANSI_FILES WHERE FILE_NAME=@NAME", sName))
            Finally
                frmBill.Close()
            End Try
            ' Patients saves a new patient's first case, then its claim dates with the case key
            ' still unset: that message is the Patients screen's own
            Assert.Empty(lstBoxes.Concat(SetupThroughScreens.lstBoxes).Where(Function(s) Not s.EndsWith("Please save this patient case before attempting to add dates to it!")))
        Finally
            tmr.Dispose()
            IO.Directory.Delete(sFolder, True)
        End Try
    End Sub

End Class
