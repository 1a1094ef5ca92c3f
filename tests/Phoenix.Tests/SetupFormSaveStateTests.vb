Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' A setup screen opened from the ribbon on a saved record holds no unsaved change until the user
''' edits one: moving the focus through its editors leaves Save off, and Add asks nothing.
''' </summary>
Public Class SetupFormSaveStateTests

    <Fact>
    Public Sub ProvidersOpenedAndTabbedThroughAddAsksNothing()
        TestDatabase.OpenPractice()
        Dim tmr As Timer = Nothing
        Dim lstMsgs As List(Of String) = TestDatabase.AnswerMessageBoxes(tmr)
        Try
            Dim frm As frmProvider = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuProviders)
            frm.lupQCODE.Text = "SV" & (Now.Ticks Mod 100000)
            frm.txtLastName.Text = "Still"
            frm.txtFirstName.Text = "Sam"
            frm.txtFullName.Text = "Sam Still MD"
            frm.cmdSave.PerformClick()
            frm.Close()

            frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuProviders)
            Assert.False(frm.cmdSave.Enabled)
            ' Entering and leaving each editor unchanged (the empty masked e-mail and phone boxes among them).
            For Each c As DevExpress.XtraEditors.BaseEdit In AllEditors(frm).Where(Function(x) x.CanFocus).ToList()
                c.Focus()
                Application.DoEvents()
            Next
            frm.cmdAdd.Focus()
            Application.DoEvents()
            Assert.False(frm.cmdSave.Enabled)
            frm.cmdAdd.PerformClick()
            Application.DoEvents()
            frm.Close()
            Assert.Empty(lstMsgs)
        Finally
            tmr.Dispose()
        End Try
    End Sub

    Private Shared Iterator Function AllEditors(ctlParent As Control) As IEnumerable(Of DevExpress.XtraEditors.BaseEdit)
        For Each c As Control In ctlParent.Controls
            If TypeOf c Is DevExpress.XtraEditors.BaseEdit Then Yield DirectCast(c, DevExpress.XtraEditors.BaseEdit)
            For Each e In AllEditors(c)
                Yield e
            Next
        Next
    End Function

End Class
