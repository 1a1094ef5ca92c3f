Imports Phoenix

''' <summary>
''' A practice's setup rows made as its user makes them: each helper opens the setup screen from its
''' ribbon item (MainWindow), fills the screen's own controls, presses its Save and returns the UID
''' read back. Message boxes a screen raises are answered and returned to the caller through
''' lstBoxes. The quick-code box of Insurance and EDI Connections is a ToolStripTextBox, drawn 0-1
''' px wide by Mono 6.8: its Text is set as the typing would leave it.
''' </summary>
Public Module SetupThroughScreens

    Public lstBoxes As New List(Of String)

    Private Function Main() As frmMain2
        Return Global.Phoenix.My.MyProject.Forms.frmMain2
    End Function

    ''' <summary>Runs act with message boxes answered by their first button; their texts are added to lstBoxes.</summary>
    Private Sub Answered(sScreen As String, act As Action)
        Dim tmr As Timer = Nothing
        Dim lstTexts As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            act()
            Pump(200)
        Finally
            tmr.Dispose()
            lstBoxes.AddRange(lstTexts.Select(Function(t) sScreen & ": " & t))
        End Try
    End Sub

    ''' <summary>Providers: a new provider with its names, NPI and tax id.</summary>
    Public Function MakeProvider(sQCode As String, sFirst As String, sLast As String, sNPI As String, sTaxID As String) As Integer
        Answered("Providers", Sub()
                     Dim frm As frmProvider = MainWindow.ClickItem(Main.mnuProviders)
                     Pump(300)
                     ' a screen that opens on no provider is already a new one, as for the user
                     If frm.lupQCODE.Text <> "" Then frm.cmdAdd.PerformClick()
                     frm.lupQCODE.Text = sQCode
                     frm.txtFirstName.Text = sFirst
                     frm.txtLastName.Text = sLast
                     frm.txtFullName.Text = sFirst & " " & sLast
                     frm.txtNPI.Text = sNPI
                     frm.txtTaxID.Text = sTaxID
                     ' leaving the Tax ID box picks Tax ID (txtTaxID_LostFocus), as a user's Tab does
                     If sTaxID <> "" Then frm.cboUseTaxID.SelectedIndex = 1
                     frm.cmdSave.PerformClick()
                     frm.Close()
                 End Sub)
        Return CInt(Scalar("SELECT UID FROM PROVIDER WHERE QCODE=@P0", sQCode))
    End Function

    ''' <summary>
    ''' Transaction Codes: a new code of the type at iCodeType in the screen's Code Type list (0
    ''' charge, 2 payment, ...) with its CPT and default charge.
    ''' </summary>
    Public Function MakeTransactionCode(sQCode As String, sDescription As String, iCodeType As Integer, Optional sCPT As String = "", Optional dCharge As Decimal = 0) As Integer
        Answered("Transaction Codes", Sub()
                     Dim frm As frmTransactionCodes = MainWindow.ClickItem(Main.cmdTransactionCodes)
                     Pump(200)
                     ' a screen that opens on no code is already a new one, as for the user
                     If frm.lupQCODE.Text <> "" Then frm.cmdAdd.PerformClick()
                     frm.lupQCODE.Text = sQCode
                     frm.txtDescription.Text = sDescription
                     frm.cboCodeType.SelectedIndex = iCodeType
                     frm.txtDefaultCPT.Text = sCPT
                     frm.txtDefaultCharge.EditValue = dCharge
                     ' charges go on the claim form (Add ticks this; the screen opened on no code does not)
                     frm.ckIncludeOnCMS.Checked = (iCodeType = 0)
                     frm.cmdSave.PerformClick()
                     frm.Close()
                 End Sub)
        Return CInt(Scalar("SELECT UID FROM TRANSACTION_CODE WHERE QCODE=@P0", sQCode))
    End Function

    ''' <summary>Diagnosis Codes: Add, the new row's code and descriptions, Save.</summary>
    Public Sub MakeDiagnosis(sCode As String, sDescription As String, Optional sOfficial As String = "")
        Answered("Diagnosis Codes", Sub()
                     Dim frm As frmDiagnosisCodes = MainWindow.ClickItem(Main.mnuDxCodes)
                     Pump(300)
                     frm.cmdAdd.PerformClick()
                     frm.viewDX.SetFocusedRowCellValue("QCODE", sCode)
                     frm.viewDX.SetFocusedRowCellValue("ICD_CODE", sCode)
                     frm.viewDX.SetFocusedRowCellValue("DESCRIPTION", sDescription)
                     frm.viewDX.SetFocusedRowCellValue("OFFICIAL_DESCRIPTION", sOfficial)
                     frm.cmdSave.PerformClick()
                     frm.Close()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Report Designer: New Report, its options (name, Available For, Core and Favorite as asked, SQL)
    ''' and the options' Save; the layout stored is the new report's own. Each range given as
    ''' "label|table|field" is then added on the Ranges tab: Add, its label, table and field, Save Range Edit.
    ''' </summary>
    Public Function MakeReport(sName As String, sAvailableFor As String, sSQL As String, Optional blnCore As Boolean = False, Optional blnFavorite As Boolean = False,
                               Optional aRanges As String() = Nothing) As Integer
        Answered("Report Designer", Sub()
                     Dim frm As frmReportDesigner = MainWindow.ClickItem(Main.cmdReportDesigner)
                     Pump(300)
                     frm.cmdNewReport.PerformClick()
                     Pump(300)
                     Dim frmOptions As frmReportOptions = frm.dicOpenReports.Values.Last().OptionsForm
                     frmOptions.txtReportName.Text = sName
                     frmOptions.cboReportAvailableFor.EditValue = sAvailableFor
                     frmOptions.ckCore.Checked = blnCore
                     frmOptions.ckFavorite.Checked = blnFavorite
                     frmOptions.txtSQL.Text = sSQL
                     frmOptions.cmdSave.PerformClick()
                     Pump(200)
                     If aRanges IsNot Nothing Then
                         ' its window's tab and its Ranges tab clicked, so Save Range Edit is shown
                         frmOptions.Activate()
                         frmOptions.tabsOptions.SelectedTabPage = frmOptions.lcgTabRanges
                         Pump(200)
                     End If
                     For Each sRange As String In If(aRanges, {})
                         Dim aParts As String() = sRange.Split("|"c)
                         frmOptions.cmdAddRange.PerformClick()
                         frmOptions.txtRangeLabel.Text = aParts(0)
                         frmOptions.cboTableName.SelectedIndex = frmOptions.cboTableName.Properties.Items.IndexOf("[" & aParts(1) & "]")
                         frmOptions.cboFieldName.SelectedIndex = frmOptions.cboFieldName.Properties.Items.IndexOf("[" & aParts(2) & "]")
                         frmOptions.cmdSaveRange.PerformClick()
                     Next
                     frm.Close()
                 End Sub)
        Return CInt(Scalar("SELECT UID FROM REPORT_HEADER WHERE NAME=@P0", sName))
    End Function

    ''' <summary>
    ''' File Maker: Add, the form's name, Applies To, file type and SQL, then each section (name,
    ''' group by, group option, text) added with Add Section; Save.
    ''' </summary>
    Public Function MakeFileForm(sName As String, sFileType As String, sSQL As String, aSections As String()()) As Integer
        Answered("File Maker", Sub()
                     Dim frm As frmFileMaker = MainWindow.ClickItem(Main.cmdFileMaker)
                     Dim dteUntil As Date = Now.AddSeconds(30)
                     Do While frm.tmrGo.Enabled AndAlso Now < dteUntil
                         Pump(20)
                     Loop
                     frm.cmdAdd.PerformClick()
                     frm.txtReportName.Text = sName
                     frm.cboReportAppliesTo.EditValue = "Transmit Claims"
                     frm.lupFileType.EditValue = sFileType
                     frm.txtSQL.Text = sSQL
                     For Each aSection As String() In aSections
                         frm.cmdAddSection.PerformClick()
                         Application.DoEvents()
                         Dim row As DataGridViewRow = frm.flxSections.Rows(frm.flxSections.Rows.Count - 1)
                         row.Cells(frm.colSectionName.Index).Value = aSection(0)
                         row.Cells(frm.colSectionGroupBy.Index).Value = aSection(1)
                         row.Cells(frm.colSectionGroupOption.Index).Value = CInt(aSection(2))
                         frm.LayoutControlSections.Controls.Find("txtSectionText_" & row.Cells(frm.colSectionKey.Index).Value, True)(0).Text = aSection(3)
                     Next
                     frm.cmdSave.PerformClick()
                     frm.Close()
                 End Sub)
        Return CInt(Scalar("SELECT UID FROM REPORT_HEADER WHERE NAME=@P0 AND REPORT_TYPE='FILE'", sName))
    End Function

    ''' <summary>
    ''' EDI Connections: Add, a connection sending sFileType by SFTP (method 0) to the address, with the
    ''' server folder its downloads are taken from (pattern *.835, deleted once taken) when given, Save.
    ''' </summary>
    Public Function MakeEdiConnection(sQCode As String, sName As String, sSubmitterID As String, sFileType As String, sAddress As String, sPort As String, sUser As String, sPassword As String, Optional sDownloadPath As String = "") As Integer
        Answered("EDI Connections", Sub()
                     Dim frm As frmEDIConnection = MainWindow.ClickItem(Main.cmdEDIConnections)
                     ' the name is echoed into the window title: the window is made the active one
                     ' first, as a click on it does (Mono's MDI title update needs an active child)
                     frm.Activate()
                     Pump(300)
                     frm.cmdAdd.PerformClick()
                     frm.txtQCode.Text = sQCode
                     frm.txtConnectionName.Text = sName
                     frm.txtSubmitterID.Text = sSubmitterID
                     frm.lupFileType.EditValue = sFileType
                     frm.cboCommMethod.SelectedIndex = 0
                     frm.txtCommunicationsAddress.Text = sAddress
                     frm.txtCommunicationsPort.Text = sPort
                     frm.txtUserName.Text = sUser
                     frm.txtPassword.Text = sPassword
                     If sDownloadPath <> "" Then frm.flxFTPDownloadPaths.Rows.Add("", sDownloadPath, "*.835", True)
                     frm.cmdSave.PerformClick()
                     Pump(300)
                     frm.Close()
                 End Sub)
        Return CInt(Scalar("SELECT UID FROM EDI_HEADER WHERE QCODE=@P0", sQCode))
    End Function

    ''' <summary>
    ''' Insurance: Add, the payer's name, address and claim payer id, its transmit form and claims
    ''' connection when given (UIDs, -1 for none), Save.
    ''' </summary>
    Public Function MakeInsurance(sQCode As String, sName As String, sAddress As String, sCity As String, sState As String, sZip As String,
                                  Optional sPayerID As String = "", Optional iXmitForm As Integer = -1, Optional iClaimEdi As Integer = -1) As Integer
        Answered("Insurance", Sub()
                     Dim frm As frmInsurance = MainWindow.ClickItem(Main.mnuInsurance)
                     Pump(300)
                     frm.cmdAdd.PerformClick()
                     frm.txtQCode.Text = sQCode
                     frm.txtInsName.Text = sName
                     frm.txtInsAddress1.Text = sAddress
                     frm.txtInsCity.Text = sCity
                     frm.txtInsState.Text = sState
                     frm.txtInsZip.Text = sZip
                     frm.txtPayerID.Text = sPayerID
                     If iXmitForm > -1 Then frm.sluXmit1.EditValue = iXmitForm
                     If iClaimEdi > -1 Then frm.lupClaimConnection.EditValue = iClaimEdi
                     frm.cmdSave.PerformClick()
                     frm.Close()
                 End Sub)
        Return CInt(Scalar("SELECT UID FROM INSURANCE WHERE QCODE=@P0", sQCode))
    End Function

    ''' <summary>
    ''' Patients: a new patient's names, birth date, sex (the Gender list's index) and address, with
    ''' a first case on the primary insurance (UID) and member id when given; Save.
    ''' </summary>
    Public Function MakePatient(sLast As String, sFirst As String, dteDOB As Date, iGender As Integer, sAddress As String, sCity As String, sState As String, sZip As String,
                                Optional iInsUID As Integer = -1, Optional sMemberID As String = "") As Integer
        Dim dteUntil As Date = Now.AddSeconds(30)
        Do While g_tblDxCodes Is Nothing AndAlso Now < dteUntil
            Pump(50)
        Loop
        Answered("Patients", Sub()
                     Dim frm As frmPatient = MainWindow.ClickItem(Main.cmdPatients)
                     dteUntil = Now.AddSeconds(30)
                     Do While frm.tmrGo.Enabled AndAlso Now < dteUntil
                         Pump(20)
                     Loop
                     If frm.txtLastName.Text <> "" Then frm.cmdAdd.PerformClick()
                     frm.txtLastName.Text = sLast
                     frm.txtFirstName.Text = sFirst
                     frm.dtpDOB.EditValue = dteDOB
                     frm.cboGender.SelectedIndex = iGender
                     frm.txtAddress1.Text = sAddress
                     frm.txtCity.Text = sCity
                     frm.txtState.Text = sState
                     frm.txtZip.Text = sZip
                     If iInsUID > -1 Then
                         frm.txtCaseDescription.Text = sFirst & " " & sLast
                         frm.lupCasePrimaryInsurance.EditValue = iInsUID
                         frm.txtCasePrimaryID.Text = sMemberID
                     End If
                     frm.cmdSave.PerformClick()
                     frm.Close()
                 End Sub)
        Return CInt(Scalar("SELECT MAX(UID) FROM PATIENT WHERE LNAME=@P0 AND FNAME=@P1", sLast, sFirst))
    End Function

    ''' <summary>Picklists: the list of that UID chosen, each code and description typed on a new row, Save.</summary>
    Public Sub MakePicklistItems(iPicklistUID As Integer, ParamArray aItems As String())
        Answered("Picklists", Sub()
                                  Dim frm As frmPicklists = MainWindow.ClickItem(Main.cmdPicklists)
                                  Pump(300)
                                  frm.lupQCODE.EditValue = iPicklistUID
                                  For Each sItem As String In aItems
                                      Dim iRow As Integer = frm.flxPicklistItems.Rows.Add()
                                      frm.flxPicklistItems.Rows(iRow).Cells(frm.colQCode.Index).Value = sItem.Split("|"c)(0)
                                      frm.flxPicklistItems.Rows(iRow).Cells(frm.colDescription.Index).Value = sItem.Split("|"c)(1)
                                  Next
                                  frm.cmdSave.PerformClick()
                                  frm.Close()
                              End Sub)
    End Sub

    ''' <summary>Fee Schedules: Add, the schedule's quick code and name, Save.</summary>
    Public Function MakeFeeSchedule(sQCode As String, sName As String) As Integer
        Answered("Fee Schedules", Sub()
                                      Dim frm As frmFeeSchedules = MainWindow.ClickItem(Main.cmdFeeScedules)
                                      frm.cmdAdd.PerformClick()
                                      frm.txtQCode.Text = sQCode
                                      frm.txtFeeScheduleName.EditValue = sName
                                      frm.cmdSave.PerformClick()
                                      frm.Close()
                                  End Sub)
        Return CInt(Scalar("SELECT UID FROM FEE_HEADER WHERE QCODE=@P0", sQCode))
    End Function

    ''' <summary>
    ''' ERA Reason Codes: Add, the code, its official and short descriptions, payment and adjustment
    ''' actions (the lists' indexes) and Print On Statement, Save.
    ''' </summary>
    Public Sub MakeReasonCode(sCode As String, sOfficial As String, sShort As String, iPaymentAction As Integer, iAdjAction As Integer, blnPrint As Boolean)
        Answered("ERA Reason Codes", Sub()
                                         Dim frm As frmERAReasonCodes = MainWindow.ClickItem(Main.cmdERAReasonCodes)
                                         frm.cmdAddReasonCode.PerformClick()
                                         frm.txtReasonCode.EditValue = sCode
                                         frm.txtOfficialDescription.EditValue = sOfficial
                                         frm.txtShortDescription.EditValue = sShort
                                         frm.cboReasonCodePaymentAction.SelectedIndex = iPaymentAction
                                         frm.cboReasonCodeAdjAction.SelectedIndex = iAdjAction
                                         frm.ckPrintOnStatement.Checked = blnPrint
                                         frm.cmdSave.PerformClick()
                                         frm.Close()
                                     End Sub)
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

End Module
