Imports System.Data.SqlClient
Imports Phoenix

Public Class PatientsTests

    Private Shared Sub Pump(Optional iMs As Integer = 500)
        Dim dteUntil As Date = Now.AddMilliseconds(iMs)
        Do While Now < dteUntil
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    <Fact>
    Public Sub ScratchPatients()
        AddHandler Application.ThreadException, Sub(s, e)
                                                     Console.WriteLine("THREADEX: " & e.Exception.ToString())
                                                     For Each f As Form In Application.OpenForms
                                                         Dim q As New Queue(Of Control) : q.Enqueue(f)
                                                         Do While q.Count > 0
                                                             Dim c = q.Dequeue() : For Each cc As Control In c.Controls : q.Enqueue(cc) : Next
                                                             If TypeOf c Is DataGridView Then
                                                                 Dim g As DataGridView = c
                                                                 Console.WriteLine(f.Name & "." & g.Name & " cur=" & g.CurrentCellAddress.ToString & " rows=" & g.Rows.Count & " cols=" & g.Columns.Count & " cellsPerRow=" & String.Join(",", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells.Count)) & " created=" & g.IsHandleCreated)
                                                             End If
                                                         Loop
                                                     Next
                                                 End Sub
        TestDatabase.OpenPractice()
        Dim dteU = Now.AddSeconds(20)
        Do While g_tblDxCodes Is Nothing AndAlso Now < dteU : Application.DoEvents() : Threading.Thread.Sleep(10) : Loop
        Console.WriteLine("dx: " & (g_tblDxCodes IsNot Nothing))
        MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdSchedule)
        Dim frm As New frmPatient(-1, Nothing, Nothing, Nothing)
        Console.WriteLine("after ctor save=" & frm.cmdSave.Enabled)
        AddHandler frm.flxWarnings.CurrentCellChanged, Sub(s, e) Console.WriteLine("CCC " & frm.flxWarnings.CurrentCellAddress.ToString & " cell.col=" & If(frm.flxWarnings.CurrentCell Is Nothing, -9, frm.flxWarnings.CurrentCell.ColumnIndex) & " rowidx=" & If(frm.flxWarnings.CurrentCell Is Nothing, -9, frm.flxWarnings.CurrentCell.RowIndex) & " rows=" & frm.flxWarnings.Rows.Count & vbLf & "")
        If Environment.GetEnvironmentVariable("CTX") IsNot Nothing Then frm.flxWarnings.Parent.BindingContext = New BindingContext()
        AddHandler frm.flxWarnings.EditingControlShowing, Sub(s, e) Console.WriteLine("ECS reached " & e.Control.GetType().Name)
        AddHandler frm.flxWarnings.CellValueChanged, Sub(s, e) Console.WriteLine("CVC " & e.RowIndex & "," & e.ColumnIndex)
        AddHandler frm.cmdSave.EnabledChanged, Sub(s, e) If frm.cmdSave.Enabled Then Console.WriteLine("SAVEON" & vbLf & String.Join(vbLf, Environment.StackTrace.Split(vbLf).Skip(3).Take(12)))
        frm.MdiParent = Global.Phoenix.My.MyProject.Forms.frmMain2
        frm.Show()
        Console.WriteLine("after show save=" & frm.cmdSave.Enabled & " tmr=" & frm.tmrGo.Enabled)
        AddHandler frm.tmrGo.Tick, Sub(s, e) Console.WriteLine("after tick save=" & frm.cmdSave.Enabled)
        Console.WriteLine("form: " & If(frm Is Nothing, "none", frm.Text))
        Pump(3000)
        Process.Start("import", "-window root /tmp/pt/p1.png").WaitForExit()
        Console.WriteLine("save enabled: " & frm.cmdSave.Enabled & " tmr " & frm.tmrGo.Enabled)
        frm.txtLastName.Text = "Smith"
        Pump(300)
        Console.WriteLine("title: " & frm.Text & " save " & frm.cmdSave.Enabled)
    End Sub

End Class
