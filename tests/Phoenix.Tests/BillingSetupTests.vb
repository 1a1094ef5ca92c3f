Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

Public Class BillingSetupTests

    Private Sub Pump(iMs As Integer)
        Dim dteUntil As Date = Now.AddMilliseconds(iMs)
        Do While Now < dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Sub Shot(sName As String)
        Using p As Process = Process.Start("import", "-window root /tmp/bs/" & sName & ".png")
            p.WaitForExit()
        End Using
    End Sub

    <Fact>
    Public Sub Harness()
        Dim sLog As New Text.StringBuilder
        AddHandler Application.ThreadException, Sub(s, e) IO.File.AppendAllText("/tmp/bs/log.txt", "THREADEX: " & e.Exception.Message & vbLf & String.Join(vbLf, e.Exception.ToString().Split(vbLf).Where(Function(l) l.Contains("Phoenix.") Or l.Contains("DevExpress."))) & vbLf)
        Dim tmrBox As New Timer With {.Interval = 300}
        AddHandler tmrBox.Tick, Sub()
                                    For Each f As Form In Application.OpenForms
                                        If f.GetType().Name.Contains("MessageBox") Then
                                            Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                            Dim sText As String = If(fi Is Nothing, "?", CStr(fi.GetValue(f)))
                                            Dim sStack As String = String.Join(vbLf, Environment.StackTrace.Split(vbLf).Where(Function(l) l.Contains("Phoenix.") AndAlso Not l.Contains("Tests")).Take(6))
                                            IO.File.AppendAllText("/tmp/bs/log.txt", "MSGBOX: " & sText & vbLf & sStack & vbLf)
                                            Shot("msgbox_" & Now.Ticks)
                                            f.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        tmrBox.Start()
        Dim frmMain As Form = Global.Phoenix.My.MyProject.Forms.frmMain2
        TestDatabase.OpenPractice()
        Global.Phoenix.My.MyProject.Forms.frmMain2.tmrGo.Enabled = False
        frmMain.Show()
        Global.Phoenix.My.MyProject.Forms.frmMain2.tmrGo.Enabled = False
        frmMain.WindowState = FormWindowState.Maximized
        Pump(500)
        Dim items As New Dictionary(Of String, DevExpress.XtraBars.BarItem)
        Dim m = Global.Phoenix.My.MyProject.Forms.frmMain2
        For Each sItem As String In (If(Environment.GetEnvironmentVariable("BS_ITEMS"), "mnuDxCodes,cmdFeeScedules,cmdPicklists,mnuProviders,mnuInsurance,mnuOutsideProviders,mnuFacilities,mnuAttorneys,mnuEmployers,mnuOtherAddresses,cmdPractice")).Split(","c)
            Dim oItem As DevExpress.XtraBars.BarItem = Nothing
            Select Case sItem
                Case "mnuDxCodes" : oItem = m.mnuDxCodes
                Case "cmdFeeScedules" : oItem = m.cmdFeeScedules
                Case "cmdPicklists" : oItem = m.cmdPicklists
                Case "mnuProviders" : oItem = m.mnuProviders
                Case "mnuInsurance" : oItem = m.mnuInsurance
                Case "mnuOutsideProviders" : oItem = m.mnuOutsideProviders
                Case "mnuFacilities" : oItem = m.mnuFacilities
                Case "mnuAttorneys" : oItem = m.mnuAttorneys
                Case "mnuEmployers" : oItem = m.mnuEmployers
                Case "mnuOtherAddresses" : oItem = m.mnuOtherAddresses
                Case "cmdPractice" : oItem = m.cmdPractice
            End Select
            IO.File.AppendAllText("/tmp/bs/log.txt", "click " & sItem & vbLf)
            Try
                Dim frm As Form = MainWindow.ClickItem(oItem)
                IO.File.AppendAllText("/tmp/bs/log.txt", sItem & " -> " & If(frm Is Nothing, "(none)", frm.GetType().Name) & vbLf)
                Pump(1500)
                Shot(sItem)
                If frm IsNot Nothing Then frm.Close() : frm.Dispose()
            Catch ex As Exception
                IO.File.AppendAllText("/tmp/bs/log.txt", sItem & " EX: " & ex.ToString() & vbLf)
            End Try
        Next
        
    End Sub

End Class
