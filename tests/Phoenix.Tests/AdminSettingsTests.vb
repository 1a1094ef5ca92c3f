Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The rest of the Admin page (preferences, password, custom fields, NPI import, quotes, EDI
''' connections) on a test practice (TestDatabase), each opened by its ribbon item.
''' </summary>
Public Class AdminSettingsTests

    Private ReadOnly Property Main As frmMain2
        Get
            Return Global.Phoenix.My.MyProject.Forms.frmMain2
        End Get
    End Property

    ''' <summary>Answers every message box with its first button until tmr is disposed; the list collects their texts.</summary>
    Private Function AnswerMessageBoxes(ByRef tmr As Timer) As List(Of String)
        Dim lstTexts As New List(Of String)
        tmr = New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If frm.GetType.Name <> "MessageBoxForm" Then Continue For
                                     lstTexts.Add(CStr(frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)))
                                     frm.Controls.OfType(Of Button).First().PerformClick()
                                 Next
                             End Sub
        tmr.Start()
        Return lstTexts
    End Function

    Private Sub ShowMain()
        TestDatabase.OpenPractice()
        Main.Show()
        Main.tmrGo.Enabled = False
    End Sub

    Private Sub Pump(iMs As Integer)
        Dim dteUntil As Date = Now.AddMilliseconds(iMs)
        Do While Now < dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Sub Shot(sName As String)
        Pump(500)
        Using p As Process = Process.Start("import", "-window root /tmp/adm/" & sName & ".png")
            p.WaitForExit()
        End Using
    End Sub

    Private Function Scalar(sSQL As String) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Clicks a node of a tree on screen (the pointer through xdotool), as the user does.</summary>
    Private Sub ClickNode(tvw As TreeView, nod As TreeNode)
        tvw.FindForm().Activate()
        nod.EnsureVisible()
        Pump(200)
        Dim pt As Drawing.Point = tvw.PointToScreen(New Drawing.Point(nod.Bounds.Left + 5, nod.Bounds.Top + nod.Bounds.Height \ 2))
        Using p As Process = Process.Start("xdotool", "mousemove " & pt.X & " " & pt.Y & " click 1")
            p.WaitForExit()
        End Using
        Pump(500)
    End Sub

    <Fact>
    Public Sub PreferencesExplore()
        ShowMain()
        TestDatabase.GrantAllRights()
        Main.Bounds = New Drawing.Rectangle(0, 0, 1280, 1000)
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        Dim frm As frmPreferences = MainWindow.ClickItem(Main.cmdPreferences)
        Pump(1000)
        Shot("pref1")
        Dim tvw As TreeView = frm.accSections.Controls.OfType(Of TreeView).First()
        Dim lstNodes As New List(Of TreeNode)
        Dim stk As New Stack(Of TreeNode)(tvw.Nodes.Cast(Of TreeNode))
        Do While stk.Count > 0
            Dim n As TreeNode = stk.Pop() : lstNodes.Add(n)
            For Each c As TreeNode In n.Nodes : stk.Push(c) : Next
        Loop
        Console.WriteLine("nodes: " & String.Join(", ", lstNodes.Select(Function(n) n.Text)))
        ClickNode(tvw, lstNodes.First(Function(n) n.Text = "Statement Messages"))
        Shot("pref2")
        Console.WriteLine("expanded: msgs=" & frm.lcgStatementMessages.Expanded & " chart=" & frm.lcgPatientChart.Expanded & " opts=" & frm.lcgStatementOptions.Expanded)
        frm.txtStatementTopMessage1.Text = "Thank you for your payment"
        Console.WriteLine("save enabled " & frm.cmdSave.Enabled & " example [" & frm.txtACBExampleChart.Text & "]")
        frm.cmdSave.PerformClick()
        Pump(300)
        Console.WriteLine("msgs: " & String.Join(" | ", lstMsgs))
        Console.WriteLine("db: " & Convert.ToString(Scalar("SELECT STATEMENT_TOP_MESSAGE_1 FROM PREFERENCES")))
        frm.Close()
        tmrAnswer.Dispose()
    End Sub

    <Fact>
    Public Sub Explore()
        ShowMain()
        TestDatabase.GrantAllRights()
        Main.WindowState = FormWindowState.Maximized
        Dim tmrAnswer As Timer = Nothing
        Dim lstMsgs As List(Of String) = AnswerMessageBoxes(tmrAnswer)
        For Each sItem As String In Environment.GetEnvironmentVariable("ADM_ITEMS").Split(","c)
            Try
                Dim oItem As DevExpress.XtraBars.BarItem = {Main.cmdPreferences, Main.cmdUserPreferences, Main.cmdCustomFields, Main.cmdImportNPIDB, Main.cmdQuotes, Main.cmdEDIConnections}.First(Function(b) b.Name = sItem)
                Dim frm As Form = MainWindow.ClickItem(oItem)
                Pump(1500)
                Shot(sItem)
                Console.WriteLine(sItem & " -> " & If(frm Is Nothing, "(none)", frm.GetType.Name) & " msgs: " & String.Join(" | ", lstMsgs))
                lstMsgs.Clear()
                If frm IsNot Nothing Then frm.Close()
                Pump(500)
                Console.WriteLine(sItem & " close msgs: " & String.Join(" | ", lstMsgs))
                lstMsgs.Clear()
            Catch ex As Exception
                Console.WriteLine(sItem & " EXC " & ex.ToString)
            End Try
        Next
        tmrAnswer.Dispose()
    End Sub

End Class
