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
