Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

Partial Public Class BillingSetupTests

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

    Private Sub Exec(sSQL As String)
        Using cmd As New SqlCommand(sSQL, cnLocal)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Scalar(sSQL As String, sName As String) As Object
        Using cmd As New SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@NAME", sName)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Real input through the X server: xdotool with its arguments.</summary>
    Private Sub XDo(sArgs As String)
        Using p As Process = Process.Start("xdotool", sArgs)
            p.WaitForExit()
        End Using
        Pump(300)
    End Sub

    ''' <summary>Clicks the control at (x, y) of its own area with the mouse.</summary>
    Private Sub MouseClick(ctl As Control, x As Integer, y As Integer)
        Dim pt As Drawing.Point = ctl.PointToScreen(New Drawing.Point(x, y))
        XDo("mousemove " & pt.X & " " & pt.Y & " click 1")
    End Sub

    ''' <summary>Types sText into the lookup and takes the highlighted row with Enter.</summary>
    Private Sub ChooseByKeyboard(lup As DevExpress.XtraEditors.LookUpEditBase, sText As String)
        lup.Focus()
        Pump(200)
        XDo("type --delay 80 " & sText)
        XDo("key Return")
    End Sub

    ''' <summary>Drops the lookup down with its button and clicks row iRow of the list.</summary>
    Private Sub ChooseByMouse(lup As DevExpress.XtraEditors.LookUpEditBase, iRow As Integer)
        MouseClick(lup, lup.Width - 8, lup.Height \ 2)
        Assert.True(lup.IsPopupOpen)
        Shot("dropdown_" & lup.Name)
        Dim lvw As ListView = Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "PopupForm").SelectMany(Function(f) AllControls(f)).OfType(Of ListView).First()
        Dim rc As Drawing.Rectangle = lvw.GetItemRect(iRow)
        MouseClick(lvw, rc.X + 20, rc.Y + rc.Height \ 2)
    End Sub

    Private Function AllControls(ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Function OpenMain() As Form
        TestDatabase.OpenPractice()
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        If Not frmMain.Visible Then
            frmMain.Show()
            frmMain.tmrGo.Enabled = False
            frmMain.Location = New Drawing.Point(0, 0)
            frmMain.Size = New Drawing.Size(1400, 1000)
        End If
        Return frmMain
    End Function

    <Fact>
    Public Sub InsuranceLookupsSavedAndShownOnReopen()
        OpenMain()
        Exec("INSERT INTO PICKLIST_ITEMS (PICKLIST_UID, QCODE, DESCRIPTION) VALUES (4, 'CI', 'Commercial'); " &
             "INSERT INTO PICKLIST_ITEMS (PICKLIST_UID, QCODE, DESCRIPTION) VALUES (4, 'MB', 'Medicare Part B'); " &
             "INSERT INTO FEE_HEADER (NAME, QCODE) VALUES ('Standard fees', 'STD'); " &
             "INSERT INTO FEE_HEADER (NAME, QCODE) VALUES ('Workers comp fees', 'WC')")
        Dim frm As frmInsurance = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuInsurance)
        Pump(500)
        frm.cmdAdd.PerformClick()
        frm.txtQCode.Text = "LKP"
        frm.txtInsName.Text = "Lookup Mutual"
        ' keyboard: part of a description typed into Insurance Type, Enter takes the highlighted row
        ChooseByKeyboard(frm.lupInsType, "medi")
        ChooseByMouse(frm.lupFeeSchedule, 1)
        frm.cmdSave.PerformClick()
        Assert.False(frm.cmdSave.Enabled)
        frm.Close()
        Assert.Equal("MB", Scalar("SELECT INSURANCE_TYPE FROM INSURANCE WHERE NAME=@NAME", "Lookup Mutual"))
        Assert.Equal(CInt(Scalar("SELECT UID FROM FEE_HEADER WHERE QCODE='WC'", "")), CInt(Scalar("SELECT FEE_SCHEDULE FROM INSURANCE WHERE NAME=@NAME", "Lookup Mutual")))

        frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuInsurance)
        Pump(300)
        frm.cmdLast.PerformClick()
        Shot("insurance_reopened")
        Assert.Equal("Lookup Mutual", frm.txtInsName.Text)
        Assert.Equal("Medicare Part B", frm.lupInsType.Text)
        Assert.Equal("WC", frm.lupFeeSchedule.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub AddressQualifiersSavedAndShownOnReopen()
        OpenMain()
        Exec("INSERT INTO PICKLIST_ITEMS (PICKLIST_UID, QCODE, DESCRIPTION) VALUES (3, '0B', 'State License'); " &
             "INSERT INTO PICKLIST_ITEMS (PICKLIST_UID, QCODE, DESCRIPTION) VALUES (3, '1G', 'UPIN')")
        Dim frm As frmAddresses = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuOutsideProviders)
        Pump(300)
        frm.cmdAdd.PerformClick()
        frm.txtQCode.Text = "REFLKP"
        frm.txtLastName.Text = "Lookup"
        frm.txtFullName.Text = "Dr Lookup"
        ChooseByKeyboard(frm.lupQualifier1, "UP")
        ChooseByMouse(frm.lupQualifier2, 0)
        frm.cmdSave.PerformClick()
        Assert.False(frm.cmdSave.Enabled)
        frm.Close()
        Assert.Equal("1G", Scalar("SELECT QUALIFIER1 FROM ADDRESS WHERE QCODE=@NAME AND ADDRESS_TYPE='R'", "REFLKP"))
        Assert.Equal("0B", Scalar("SELECT QUALIFIER2 FROM ADDRESS WHERE QCODE=@NAME", "REFLKP"))

        frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuOutsideProviders)
        Pump(300)
        frm.cmdLast.PerformClick()
        Assert.Equal("Dr Lookup", frm.txtFullName.Text)
        Assert.Equal("UPIN(1G)", frm.lupQualifier1.Text)
        Assert.Equal("State License(0B)", frm.lupQualifier2.Text)
        frm.Close()
    End Sub

End Class
