Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The main window's tabbed windows and ribbon on a test practice (TestDatabase), driven with real
''' keyboard and mouse input (xdotool) under Xvfb: a title that follows a field keeps the typing in
''' that field, a window closes from its tab through its own FormClosing, and every item of the
''' Billing page can be reached with the main window filling the screen.
''' </summary>
Public Class TabbedWindowsAndRibbonTests

    Private ReadOnly Property Main As frmMain2
        Get
            Return Global.Phoenix.My.MyProject.Forms.frmMain2
        End Get
    End Property

    Private Sub XDo(sArgs As String)
        Using p As Process = Process.Start("xdotool", sArgs)
            p.WaitForExit()
        End Using
        Pump(300)
    End Sub

    ''' <summary>The main window shown and filling the screen's working area.</summary>
    Private Sub ShowMain()
        TestDatabase.OpenPractice()
        If Not Main.Visible Then
            Main.Show()
            Main.tmrGo.Enabled = False
        End If
        Main.Bounds = Screen.PrimaryScreen.WorkingArea
        Pump(300)
    End Sub

    Private Function AllControls(ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>The strip of the tabbed windows: the tab control whose pages stand for the MDI children.</summary>
    Private Function WindowTabs() As TabControl
        Return Main.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.OfType(Of TabControl)()).First()
    End Function

    ''' <summary>Answers each message box with its No button (else its first) and collects the texts.</summary>
    Private Function AnswerNo(ByRef tmr As Timer) As List(Of String)
        Dim lstTexts As New List(Of String)
        tmr = New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If frm.GetType.Name <> "MessageBoxForm" Then Continue For
                                     lstTexts.Add(CStr(frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)))
                                     Dim lstButtons As List(Of Button) = frm.Controls.OfType(Of Button).ToList()
                                     Dim btnAnswer As Button = If(lstButtons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "No"), lstButtons.First())
                                     btnAnswer.PerformClick()
                                 Next
                             End Sub
        tmr.Start()
        Return lstTexts
    End Function

    ''' <summary>
    ''' Transaction Codes: a description typed key by key at normal speed stays whole while each key
    ''' retitles the window (txtDescription_TextChanged), the focus stays in the field, the window's tab
    ''' takes the new title and no other tab appears; Save stores the whole description.
    ''' </summary>
    <Fact>
    Public Sub DescriptionTypedWhileTheTitleFollowsIt()
        ShowMain()
        Dim sCode As String = "TW" & Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper
        Dim tmrAnswer As Timer = Nothing
        AnswerNo(tmrAnswer)
        Dim frm As frmTransactionCodes = MainWindow.ClickItem(Main.cmdTransactionCodes)
        Try
            Pump(500)
            frm.cmdAdd.PerformClick()
            frm.lupQCODE.Text = sCode
            Pump(300)
            Dim iTabs As Integer = WindowTabs().TabCount
            frm.txtDescription.Focus()
            Pump(200)
            XDo("type --delay 80 ""BillSetup TC One""")
            Assert.Equal("BillSetup TC One", frm.txtDescription.Text)
            Assert.True(frm.txtDescription.Focused)
            Assert.Equal("Transaction Codes - BillSetup TC One", frm.Text)
            Assert.Equal(iTabs, WindowTabs().TabCount)
            Assert.Equal(frm.Text, WindowTabs().SelectedTab.Text)
            Assert.Equal(FormWindowState.Maximized, frm.WindowState)
            frm.cmdSave.PerformClick()
            Assert.Equal("BillSetup TC One", TestDatabase.Scalar("SELECT DESCRIPTION FROM TRANSACTION_CODE WHERE QCODE=@P0", sCode))
        Finally
            frm.Close()
            tmrAnswer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A window closes from its tab: the × on the active tab closes Users with an unsaved change
    ''' through its own FormClosing (its save prompt, answered No), and Ctrl+F4 closes Transaction
    ''' Codes; each tab goes with its window.
    ''' </summary>
    <Fact>
    Public Sub WindowClosedFromItsTabRunsItsFormClosing()
        ShowMain()
        TestDatabase.GrantAllRights()
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerNo(tmrAnswer)
        Try
            Dim frmUser As frmUsers = MainWindow.ClickItem(Main.cmdUsers)
            Dim dteUntil As Date = Now.AddSeconds(30)
            Do While frmUser.tmrGo.Enabled AndAlso Now < dteUntil
                Application.DoEvents()
            Loop
            frmUser.txtMiddleName.Text = "Q"
            Assert.True(frmUser.cmdSave.Enabled, "no change to save")
            Dim tabs As TabControl = WindowTabs()
            Dim rc As Drawing.Rectangle = tabs.GetTabRect(tabs.SelectedIndex)
            Assert.Same(frmUser, tabs.SelectedTab.Tag)
            Dim pt As Drawing.Point = tabs.PointToScreen(New Drawing.Point(rc.Right - 10, rc.Top + rc.Height \ 2))
            XDo("mousemove " & pt.X & " " & pt.Y & " click 1")
            Pump(500)
            Assert.Equal({"You have made changes to this record. Would you like to save first?"}, lstMsgs)
            Assert.True(frmUser.IsDisposed, "Users still open")
            Assert.DoesNotContain(tabs.TabPages.Cast(Of TabPage), Function(p) p.Tag Is frmUser)

            Dim frmCodes As frmTransactionCodes = MainWindow.ClickItem(Main.cmdTransactionCodes)
            Pump(500)
            frmCodes.txtDescription.Focus()
            Pump(200)
            XDo("key ctrl+F4")
            Pump(300)
            Assert.True(frmCodes.IsDisposed, "Transaction Codes still open")
            Assert.DoesNotContain(tabs.TabPages.Cast(Of TabPage), Function(p) p.Tag Is frmCodes)
        Finally
            tmrAnswer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Billing page with the main window filling the screen: each item of each group shows inside the
    ''' ribbon, as a button of its group or in the drop-down of its collapsed group; Practice, the
    ''' last one, opens the practice.
    ''' </summary>
    <Fact>
    Public Sub EveryBillingItemReachable()
        ShowMain()
        TestDatabase.GrantAllRights()
        Dim pgBilling As DevExpress.XtraBars.Ribbon.RibbonPage = Main.ribbonMain.Pages.Cast(Of DevExpress.XtraBars.Ribbon.RibbonPage).First(Function(p) p.Text = "Billing")
        Main.ribbonMain.SelectedPage = pgBilling
        Pump(300)
        Dim rcRibbon As Drawing.Rectangle = Main.ribbonMain.RectangleToScreen(Main.ribbonMain.ClientRectangle)
        Dim lstStrips As List(Of ToolStrip) = AllControls(Main.ribbonMain).OfType(Of ToolStrip).Where(Function(s) s.Visible AndAlso s.Parent IsNot Nothing AndAlso TypeOf s.Parent Is GroupBox).ToList()
        Dim lstMissing As New List(Of String)
        Dim mnuPractice As ToolStripItem = Nothing
        Dim drpPractice As ToolStripDropDownButton = Nothing
        For Each grp As DevExpress.XtraBars.Ribbon.RibbonPageGroup In pgBilling.Groups
            For Each lnk As DevExpress.XtraBars.BarItemLink In grp.ItemLinks
                If lnk.Item.Visibility = DevExpress.XtraBars.BarItemVisibility.Never Then Continue For
                Dim itmFound As ToolStripItem = Nothing
                For Each tsp As ToolStrip In lstStrips
                    If Not rcRibbon.Contains(tsp.RectangleToScreen(tsp.ClientRectangle)) Then Continue For
                    For Each itm As ToolStripItem In tsp.Items
                        If Not itm.Visible Then Continue For
                        If itm.Text = lnk.Caption Then itmFound = itm
                        If itm.Text = grp.Text AndAlso TypeOf itm Is ToolStripDropDownButton AndAlso itmFound Is Nothing Then
                            Dim drp As ToolStripDropDownButton = DirectCast(itm, ToolStripDropDownButton)
                            drp.ShowDropDown()
                            Pump(100)
                            itmFound = drp.DropDownItems.Cast(Of ToolStripItem).FirstOrDefault(Function(m) m.Text = lnk.Caption)
                            drp.HideDropDown()
                            If lnk.Item Is Main.cmdPractice Then drpPractice = drp
                        End If
                    Next
                Next
                If itmFound Is Nothing Then lstMissing.Add(grp.Text & "/" & lnk.Caption)
                If lnk.Item Is Main.cmdPractice Then mnuPractice = itmFound
            Next
        Next
        Assert.Empty(lstMissing)
        Assert.NotNull(mnuPractice)
        ' the item shown for Practice stands for the ribbon's own item, whose click opens the practice
        Assert.True(mnuPractice.Enabled OrElse drpPractice IsNot Nothing)
        Main.cmdPractice.PerformClick()
        Pump(500)
        Dim frmOpened As Form = Main.MdiChildren.OfType(Of frmPractice)().FirstOrDefault()
        Try
            Assert.IsType(Of frmPractice)(frmOpened)
        Finally
            frmOpened?.Close()
        End Try
    End Sub

End Class
