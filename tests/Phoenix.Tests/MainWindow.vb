Imports Phoenix

''' <summary>
''' Starts a job the way the user does: the test practice open (TestDatabase), then a click on an
''' item of the main window frmMain2, which runs the program's own handler.
''' </summary>
Public Module MainWindow

    ''' <summary>Clicks the item and returns the form its handler opened (Nothing when none).</summary>
    Public Function ClickItem(oItem As DevExpress.XtraBars.BarItem) As Form
        TestDatabase.OpenPractice()
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        ' MDI children of a hidden main window never load; its start timer stays off, since the
        ' test practice is already open.
        If Not frmMain.Visible Then
            frmMain.Show()
            frmMain.tmrGo.Enabled = False
        End If
        Dim lstBefore As List(Of Form) = Application.OpenForms.Cast(Of Form)().Concat(frmMain.MdiChildren).ToList()
        oItem.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form)().Concat(frmMain.MdiChildren).FirstOrDefault(Function(f) Not lstBefore.Contains(f))
    End Function

    ''' <summary>Clicks the control's middle with the mouse, selects what it holds and types the text over it (xdotool).</summary>
    Public Sub TypeInto(ctl As Control, sText As String)
        Dim pt As Drawing.Point = ctl.PointToScreen(New Drawing.Point(ctl.Width \ 2, ctl.Height \ 2))
        For Each sArgs As String In {"mousemove " & pt.X & " " & pt.Y & " click 1", "key ctrl+a", "type --delay 80 " & sText}
            Using p As Process = Process.Start("xdotool", sArgs)
                p.WaitForExit()
            End Using
            TestDatabase.Pump(200)
        Next
    End Sub

End Module
