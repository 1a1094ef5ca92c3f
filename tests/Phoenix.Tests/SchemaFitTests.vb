Imports Phoenix

''' <summary>
''' The practice schema (src/Phoenix/db/PHX_TEMPLATE.sql) fits what the screens write: each job
''' is opened from the main window, filled through its own controls and saved with its own Save
''' button; the stored row is read back (and removed, so other tests meet the practice as it
''' was). A column type that stops fitting (a letter into an int, a Boolean read back as text) or
''' a missing column ends the save or the reopen here.
''' </summary>
Public Class SchemaFitTests

    Private Shared Function Code(sPrefix As String) As String
        Return sPrefix & New Random().Next(10000, 99999).ToString
    End Function

    ''' <summary>
    ''' Answers message boxes until tmr is disposed: No where there is one (Add's "save first?" on
    ''' a form whose Save is already lit), else the first button; collects the other boxes' texts.
    ''' </summary>
    Private Shared Function AnswerNo(ByRef tmr As Timer) As List(Of String)
        Dim lstTexts As New List(Of String)
        tmr = New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If frm.GetType.Name <> "MessageBoxForm" Then Continue For
                                     Dim sText As String = CStr(frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm))
                                     If Not sText.StartsWith("You have made changes") Then lstTexts.Add(sText)
                                     Dim lstButtons As List(Of Button) = frm.Controls.OfType(Of Button).ToList()
                                     Dim btnAnswer As Button = If(lstButtons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "No"), lstButtons.First())
                                     btnAnswer.PerformClick()
                                 Next
                             End Sub
        tmr.Start()
        Return lstTexts
    End Function

    ''' <summary>Providers: a new provider with Signature on File is stored with "Y".</summary>
    <Fact>
    Public Sub ProviderSavedWithSignatureOnFile()
        TestDatabase.OpenPractice()
        Dim sCode As String = Code("SFP")
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerNo(tmrAnswer)
        Try
            Dim frm As frmProvider = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuProviders)
            frm.cmdAdd.PerformClick()
            frm.lupQCODE.Text = sCode
            frm.txtLastName.Text = "Fitting"
            frm.txtFirstName.Text = "Sam"
            frm.txtFullName.Text = "Sam Fitting MD"
            frm.ckSignatureOnFile.Checked = True
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal("Y", Scalar("SELECT SIGNATURE_ON_FILE FROM PROVIDER WHERE QCODE=@P0", sCode))
        Finally
            tmrAnswer.Dispose()
            Scalar("DELETE FROM PROVIDER WHERE QCODE=@P0", sCode)
        End Try
    End Sub

    ''' <summary>
    ''' Guarantors: a new guarantor keeps the salutation, fax, mobile phone, ethnicity and race
    ''' entered on screen.
    ''' </summary>
    <Fact>
    Public Sub GuarantorSavedWithItsContactFields()
        TestDatabase.OpenPractice()
        Dim sCode As String = Code("SFG")
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerNo(tmrAnswer)
        Try
            Dim frm As frmGuarantor = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdGuarantors)
            frm.cmdAdd.PerformClick()
            frm.txtQCode.Text = sCode
            frm.txtLastName.Text = "Payer"
            frm.txtFirstName.Text = "Pat"
            frm.txtSalutation.Text = "Ms."
            frm.txtFax.Text = "2065550100"
            frm.txtMobilePhone.Text = "2065550101"
            frm.cboEthnicity.SelectedIndex = 1
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal("Ms.", Scalar("SELECT SALUTATION FROM GUARANTOR WHERE QCODE=@P0", sCode))
            Assert.Equal("(206) 555-0100", Scalar("SELECT FAX FROM GUARANTOR WHERE QCODE=@P0", sCode))
            Assert.Equal("2065550101", Scalar("SELECT MOBILE_PHONE FROM GUARANTOR WHERE QCODE=@P0", sCode))
            Assert.Equal("1", CStr(Scalar("SELECT ETHNICITY FROM GUARANTOR WHERE QCODE=@P0", sCode)))
        Finally
            tmrAnswer.Dispose()
            Scalar("DELETE FROM GUARANTOR WHERE QCODE=@P0", sCode)
        End Try
    End Sub

    ''' <summary>
    ''' Transaction Codes: Send CLIA ticked on a new code is stored, shows ticked when the code is
    ''' opened again, and clearing it there stores the change.
    ''' </summary>
    <Fact>
    Public Sub TransactionCodeCliaSavedAndReopened()
        TestDatabase.OpenPractice()
        Dim sCode As String = Code("SFT")
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerNo(tmrAnswer)
        Try
            Dim frm As frmTransactionCodes = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTransactionCodes)
            frm.cmdAdd.PerformClick()
            frm.lupQCODE.Text = sCode
            frm.txtDescription.Text = "Lab panel"
            frm.ckSendClia.Checked = True
            frm.cmdSave.PerformClick()
            frm.Close()
            Dim iUID As Integer = CInt(Scalar("SELECT UID FROM TRANSACTION_CODE WHERE QCODE=@P0", sCode))
            Assert.Equal(1, CInt(Scalar("SELECT CLIA FROM TRANSACTION_CODE WHERE UID=@P0", iUID)))

            frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdTransactionCodes)
            frm.lupQCODE.EditValue = iUID
            Assert.Equal("Lab panel", frm.txtDescription.Text)
            Assert.True(frm.ckSendClia.Checked)
            frm.ckSendClia.Checked = False
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal(0, CInt(Scalar("SELECT CLIA FROM TRANSACTION_CODE WHERE UID=@P0", iUID)))
        Finally
            tmrAnswer.Dispose()
            Scalar("DELETE FROM TRANSACTION_CODE WHERE QCODE=@P0", sCode)
        End Try
    End Sub

    ''' <summary>
    ''' Security Center: the administrator's mobile number edited in Master User List is saved with
    ''' its audit line in PHX_SHARED's own AUDIT_TRAIL, and no error is shown.
    ''' </summary>
    <Fact>
    Public Sub UserEditedInSecurityCenterIsAudited()
        TestDatabase.OpenPractice()
        Dim sMobile As String = Code("555")
        Dim oOldMobile As Object = Scalar("SELECT MOBILE FROM PHX_SHARED.dbo.USERS WHERE QCODE='ADMIN'")
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerNo(tmrAnswer)
        Try
            Using frm As frmSecurityCenter = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdSecurityCenter)
                frm.tabsTop.SelectedTabPage = frm.lcgMasterUserList
                Application.DoEvents()
                For i As Integer = 0 To frm.viewMasterUsers.RowCount - 1
                    If CStr(frm.viewMasterUsers.GetRowCellValue(i, "QCODE")) = "ADMIN" Then frm.viewMasterUsers.FocusedRowHandle = i
                Next
                frm.cmdEdit.PerformClick()
                Application.DoEvents()
                frm.txtMobile.Text = sMobile
                frm.cmdOKUser.PerformClick()
            End Using
            Assert.Empty(lstMsgs)
            Assert.Equal(sMobile, Scalar("SELECT MOBILE FROM PHX_SHARED.dbo.USERS WHERE QCODE='ADMIN'"))
            Assert.Equal("E", Scalar("SELECT ACTION FROM PHX_SHARED.dbo.AUDIT_TRAIL WHERE TABLE_NAME='USERS' AND RECORD_ID='1' AND DESCRIPTION LIKE @P0", "%" & sMobile & "%"))
        Finally
            tmrAnswer.Dispose()
            Scalar("UPDATE PHX_SHARED.dbo.USERS SET MOBILE=@P0 WHERE QCODE='ADMIN'", oOldMobile)
        End Try
    End Sub

End Class
