Imports Phoenix

''' <summary>
''' A record just added on a setup screen is the one shown and edited next (Providers, Transaction
''' Codes, the address books, Quotes), and a screen opened on an empty list starts as a new record.
''' </summary>
Public Class NewRecordTests

    Private Shared Function Main() As frmMain2
        Return Global.Phoenix.My.MyProject.Forms.frmMain2
    End Function

    ''' <summary>
    ''' Providers and Transaction Codes opened on another record: a record added and edited straight
    ''' after its save keeps the edit; the record shown before Add is left as it was.
    ''' </summary>
    <Fact>
    Public Sub EditRightAfterAddChangesTheNewRecordOnly()
        Dim sRun As String = New Random().Next(10000, 99999).ToString
        MakeProvider("PVO" & sRun, "Olga", "Older", "", "")
        MakeTransactionCode("TCO" & sRun, "Older code", 0)
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Dim frm As frmProvider = MainWindow.ClickItem(Main.mnuProviders)
            Dim sShown As String = frm.lupQCODE.Text & "|" & frm.txtFullName.Text
            frm.cmdAdd.PerformClick()
            frm.lupQCODE.Text = "PVN" & sRun
            frm.txtFirstName.Text = "Nina"
            frm.txtLastName.Text = "Newer"
            frm.txtFullName.Text = "Nina Newer"
            frm.cmdSave.PerformClick()
            frm.txtFullName.Text = "Nina Newer MD"
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Equal("Nina Newer MD", Scalar("SELECT FULL_NAME FROM PROVIDER WHERE QCODE=@P0", "PVN" & sRun))
            Assert.Equal(sShown, Scalar("SELECT QCODE + '|' + FULL_NAME FROM PROVIDER WHERE QCODE=@P0", sShown.Split("|"c)(0)))

            Dim frmCodes As frmTransactionCodes = MainWindow.ClickItem(Main.cmdTransactionCodes)
            sShown = frmCodes.lupQCODE.Text & "|" & frmCodes.txtDescription.Text
            frmCodes.cmdAdd.PerformClick()
            frmCodes.lupQCODE.Text = "TCN" & sRun
            frmCodes.txtDescription.Text = "Newer code"
            frmCodes.cmdSave.PerformClick()
            frmCodes.txtDescription.Text = "Newer code, edited"
            frmCodes.cmdSave.PerformClick()
            frmCodes.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal("Newer code, edited", Scalar("SELECT DESCRIPTION FROM TRANSACTION_CODE WHERE QCODE=@P0", "TCN" & sRun))
            Assert.Equal(sShown, Scalar("SELECT QCODE + '|' + DESCRIPTION FROM TRANSACTION_CODE WHERE QCODE=@P0", sShown.Split("|"c)(0)))
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Referring Providers: an entry added and edited straight after is saved without meeting
    ''' itself as a duplicate, and its "ADDED" audit row names its UID.
    ''' </summary>
    <Fact>
    Public Sub AddressAddedThenEditedKeepsItsUid()
        TestDatabase.OpenPractice()
        Dim sCode As String = "REF" & New Random().Next(10000, 99999).ToString
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Dim frm As frmAddresses = MainWindow.ClickItem(Main.mnuOutsideProviders)
            Pump(300)
            frm.cmdAdd.PerformClick()
            frm.txtQCode.Text = sCode
            frm.txtLastName.Text = "Referrer"
            frm.txtFullName.Text = "Rita Referrer " & sCode
            frm.cmdSave.PerformClick()
            frm.txtFullName.Text = "Rita Referrer MD " & sCode
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Dim iUID As Integer = CInt(Scalar("SELECT UID FROM ADDRESS WHERE QCODE=@P0 AND FULL_NAME=@P1", sCode, "Rita Referrer MD " & sCode))
            Assert.Equal(iUID, CInt(Scalar("SELECT RECORD_ID FROM AUDIT_TRAIL WHERE TABLE_NAME='REFERRING PROVIDER' AND DESCRIPTION=@P0", "ADDED INSURANCE Rita Referrer " & sCode)))
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>Quotes: a quote added and edited straight after its save is one row, with the edit.</summary>
    <Fact>
    Public Sub QuoteAddedThenEditedIsOneRow()
        Dim sQuote As String = "Well begun is half done " & New Random().Next(10000, 99999).ToString
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Dim frm As frmQuotes = MainWindow.ClickItem(Main.cmdQuotes)
            frm.cmdAdd.PerformClick()
            frm.txtQuote.Text = sQuote
            frm.txtAuthor.Text = "Aristotle"
            frm.cmdSave.PerformClick()
            frm.txtAuthor.Text = "Aristotle, Politics"
            frm.cmdSave.PerformClick()
            frm.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PHX_SHARED.dbo.QUOTES WHERE QUOTE=@P0", sQuote)))
            Assert.Equal("Aristotle, Politics", Scalar("SELECT AUTHOR FROM PHX_SHARED.dbo.QUOTES WHERE QUOTE=@P0", sQuote))
        Finally
            tmr.Dispose()
        End Try
    End Sub

    ''' <summary>A setup screen just opened on an empty list: Save is off; then Add.</summary>
    Private Shared Sub SaveOffThenAdd(cmdSave As Object, cmdAdd As Object)
        Pump(300)
        Assert.False(cmdSave.Enabled)
        cmdAdd.PerformClick()
    End Sub

    ''' <summary>
    ''' A new practice: Providers and Transaction Codes open on their empty lists with Save off, so
    ''' Add asks nothing, and the first provider and code are saved.
    ''' </summary>
    <Fact>
    Public Sub EmptyListsOpenAsNewRecord()
        TestDatabase.Forget()
        TestDatabase.OpenPractice()
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Dim frm As frmProvider = MainWindow.ClickItem(Main.mnuProviders)
            SaveOffThenAdd(frm.cmdSave, frm.cmdAdd)
            frm.lupQCODE.Text = "FIRSTPRV"
            frm.txtFirstName.Text = "Fay"
            frm.txtLastName.Text = "First"
            frm.txtFullName.Text = "Fay First"
            frm.cmdSave.PerformClick()
            frm.Close()

            Dim frmCodes As frmTransactionCodes = MainWindow.ClickItem(Main.cmdTransactionCodes)
            SaveOffThenAdd(frmCodes.cmdSave, frmCodes.cmdAdd)
            frmCodes.lupQCODE.Text = "FIRSTTC"
            frmCodes.txtDescription.Text = "First code"
            frmCodes.cmdSave.PerformClick()
            frmCodes.Close()
            Assert.Empty(lstMsgs)
            Assert.Equal("Fay First", Scalar("SELECT FULL_NAME FROM PROVIDER WHERE QCODE='FIRSTPRV'"))
            Assert.Equal("First code", Scalar("SELECT DESCRIPTION FROM TRANSACTION_CODE WHERE QCODE='FIRSTTC'"))
        Finally
            tmr.Dispose()
        End Try
    End Sub

End Class
