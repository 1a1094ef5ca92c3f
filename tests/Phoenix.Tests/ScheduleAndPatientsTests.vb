Imports System.Data.SqlClient
Imports Phoenix

Public Class ScheduleAndPatientsTests

    Private Shared Sub Pump(dSeconds As Double)
        Dim dteUntil As Date = Now.AddSeconds(dSeconds)
        Do While Now < dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Sub Shot(sName As String)
        Pump(0.5)
        Using p As Process = Process.Start("import", "-window root /tmp/sw3/" & sName & ".png")
            p.WaitForExit()
        End Using
    End Sub

    Private Shared Sub CloseBoxes()
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms
                                     For Each ctl As Control In frm.Controls
                                         If TypeOf ctl Is Button AndAlso {"OK", "Yes", "No", "Cancel"}.Contains(ctl.Text.Replace("&", "")) AndAlso frm.Controls.Count < 6 Then
                                             Console.WriteLine("BOX: " & String.Join(" | ", frm.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                             CType(ctl, Button).PerformClick()
                                             Return
                                         End If
                                     Next
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    Private Shared Sub DumpGrids(c As Control)
        If TypeOf c Is DataGridView Then
            Dim g As DataGridView = c
            Console.WriteLine("  GRID " & g.Name & " cols=" & g.ColumnCount & " rows=" & g.RowCount & " cur=" & g.CurrentCellAddress.ToString & " created=" & g.IsHandleCreated & " parent=" & If(g.Parent Is Nothing, "-", g.Parent.Name))
        End If
        For Each cc As Control In c.Controls
            DumpGrids(cc)
        Next
    End Sub

    <Fact>
    Public Sub Explore()
        TestDatabase.OpenPractice()
        CloseBoxes()
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        frmMain.Show()
        frmMain.tmrGo.Enabled = False
        frmMain.Bounds = New Drawing.Rectangle(0, 0, 1400, 900)
        Pump(1)
        Dim sWhich As String = If(Environment.GetEnvironmentVariable("SW3"), "schedule")
        Dim item As DevExpress.XtraBars.BarItem = Nothing
        Select Case sWhich
            Case "schedule" : item = frmMain.cmdSchedule
            Case "resources" : item = frmMain.cmdResources
            Case "types" : item = frmMain.cmdAppointmentTypes
            Case "status" : item = frmMain.cmdApptStatusCodes
            Case "patients" : item = frmMain.cmdPatients
            Case "guarantors" : item = frmMain.cmdGuarantors
            Case "notes" : item = frmMain.cmdPatientNotes
        End Select
        AddHandler Application.ThreadException, Sub(o, ev)
                                                     Console.WriteLine("THREADEX: " & ev.Exception.ToString.Substring(0, 300))
                                                     For Each f As Form In Application.OpenForms
                                                         DumpGrids(f)
                                                     Next
                                                 End Sub
        Console.WriteLine("BEFORE: " & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name)))
        Dim frm As Form = MainWindow.ClickItem(item)
        Console.WriteLine("AFTER: " & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name)))
        Console.WriteLine("OPENED: " & If(frm Is Nothing, "nothing", frm.Name))
        Pump(3)
        Shot(sWhich)
        For Each f As Form In Application.OpenForms
            Console.WriteLine("FORM: " & f.Name & " " & f.Text & " visible=" & f.Visible & " bounds=" & f.Bounds.ToString & " mdichild=" & f.IsMdiChild & " state=" & f.WindowState.ToString & " parent=" & If(f.Parent Is Nothing, "-", f.Parent.GetType.Name & f.Parent.Bounds.ToString))
            For Each c As Control In f.Controls
                Console.WriteLine("   CTL: " & c.Name & " " & c.GetType.Name & " " & c.Bounds.ToString & " dock=" & c.Dock.ToString & " vis=" & c.Visible)
            Next
        Next
    End Sub

End Class
