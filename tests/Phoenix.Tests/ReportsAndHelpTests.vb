Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

Public Class ReportsAndHelpTests

    Private Shared Sub Pump(dSeconds As Double)
        Dim dteUntil As Date = Now.AddSeconds(dSeconds)
        Do While Now < dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Sub Shot(sName As String)
        Pump(0.5)
        Process.Start("import", "-window root /tmp/rh/" & sName & ".png").WaitForExit()
        Process.Start("bash", "-c 'xwininfo -root -children > /tmp/rh/" & sName & ".txt'").WaitForExit()
    End Sub

    Private Sub Dump(c As Control, sIndent As String)
        Console.WriteLine(sIndent & c.Name & " " & c.GetType.Name & " " & c.Bounds.ToString & " vis=" & c.Visible & " dock=" & c.Dock.ToString & " '" & c.Text & "'")
        For Each ch As Control In c.Controls
            Dump(ch, sIndent & "  ")
        Next
    End Sub

    <Fact>
    Public Sub Explore()
        TestDatabase.OpenPractice()
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        frmMain.Show()
        frmMain.tmrGo.Enabled = False
        frmMain.Bounds = New Drawing.Rectangle(0, 0, 1280, 1024)
        Pump(1)
        Using cmd As New SqlCommand("INSERT INTO REPORT_HEADER (NAME, REPORT_TYPE, AVAILABILITY, CORE, FAVORITE, SQL) VALUES ('Report List', 'REPORT', 'Reports', 1, 0, 'SELECT UID, NAME, REPORT_TYPE FROM REPORT_HEADER')", cnLocal)
            cmd.ExecuteNonQuery()
        End Using
        frmMain.LoadReportButtons()
        Dim sWhich As String = If(Environment.GetEnvironmentVariable("RH"), "reports")
        Dim item As DevExpress.XtraBars.BarItem = Nothing
        Select Case sWhich
            Case "reports" : item = frmMain.cmdPrintReports
            Case "designer" : item = frmMain.cmdReportDesigner
            Case "filemaker" : item = frmMain.cmdFileMaker
            Case "sheets" : item = frmMain.cmdSheets
            Case "about" : item = frmMain.mnuAbout
            Case "reg" : item = frmMain.cmdRegistrationInfo
            Case "security" : item = frmMain.cmdSecurityCenter
        End Select
        If sWhich = "filemaker" Then
            Using cmd As New SqlCommand("INSERT INTO REPORT_HEADER (NAME, REPORT_TYPE, AVAILABILITY, SQL) VALUES ('FM A', 'FILE', 'Transmit Claims', 'SELECT UID, NAME FROM REPORT_HEADER'); " &
                                    "INSERT INTO REPORT_DETAILS (REPORT_UID, SECTION_NAME, SECTION_ORDER, SECTION_TEXT) VALUES ((SELECT UID FROM REPORT_HEADER WHERE NAME = 'FM A'), 'Header', 0, '[NAME]')", cnLocal)
                cmd.ExecuteNonQuery()
            End Using
        End If
        Dim frm As Form = MainWindow.ClickItem(item)
        Console.WriteLine("OPENED: " & If(frm Is Nothing, "nothing", frm.Name))
        Pump(2)
        Shot(sWhich)
        If sWhich = "reports" Then
            Dim f As frmPrintReports = frm
            f.barlupReport.EditValue = CInt(New SqlCommand("SELECT MAX(UID) FROM REPORT_HEADER", cnLocal).ExecuteScalar())
            Pump(1)
            Shot("reports2")
            f.cmdRunReport.PerformClick()
            Pump(3)
            Shot("reports3")
            Console.WriteLine("MAIN " & frmMain.Bounds.ToString & " client " & frmMain.ClientSize.ToString & " F " & f.Bounds.ToString & " V " & f.docViewer.Bounds.ToString & " " & f.docViewer.Parent.Name & " " & f.docViewer.Parent.Bounds.ToString)
            Dim c As Control = f.docViewer
            Do While c IsNot Nothing
                Console.WriteLine("  " & c.Name & " " & c.GetType.Name & " " & c.Bounds.ToString & " dock=" & c.Dock.ToString)
                c = c.Parent
            Loop
        End If
        If sWhich = "filemaker" Then
            Dim f As frmFileMaker = frm
            Pump(2)
            Shot("filemaker1")
            f.cmdSections.PerformClick()
            f.cmdFields.PerformClick()
            Pump(1)
            Shot("filemaker2")
        End If
        If Environment.GetEnvironmentVariable("RHDUMP") = "1" AndAlso frm IsNot Nothing Then Dump(frm, "")
        For Each f As Form In Application.OpenForms
            Console.WriteLine("FORM: " & f.Name & " " & f.Text & " visible=" & f.Visible)
        Next
    End Sub

End Class
