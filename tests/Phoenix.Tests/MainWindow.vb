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

End Module
