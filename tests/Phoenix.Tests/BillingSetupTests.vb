Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Phoenix

''' <summary>
''' The second part of the Billing page on a test practice (TestDatabase), each job opened by its
''' ribbon item: Insurance, the address books, Providers, Practice, Diagnosis Codes; lookups are
''' driven with real mouse and keyboard input (xdotool) under Xvfb.
''' </summary>
Public Class BillingSetupTests

    Private Sub Shot(sName As String)
        Using p As Process = Process.Start("import", "-window root " & IO.Path.Combine(IO.Path.GetTempPath(), sName & ".png"))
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
        ' the main window may sit partly left of the screen: click the row where it shows
        MouseClick(lvw, Math.Max(rc.X + 20, 5 - lvw.PointToScreen(Drawing.Point.Empty).X), rc.Y + rc.Height \ 2)
    End Sub

    Private Function AllControls(ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Function OpenMain() As frmMain2
        TestDatabase.OpenPractice()
        Dim frmMain As frmMain2 = Global.Phoenix.My.MyProject.Forms.frmMain2
        If Not frmMain.Visible Then
            frmMain.Show()
            frmMain.tmrGo.Enabled = False
            frmMain.Location = New Drawing.Point(0, 0)
            frmMain.Size = Screen.PrimaryScreen.WorkingArea.Size
        End If
        Return frmMain
    End Function

    <Fact>
    Public Sub InsuranceLookupsSavedAndShownOnReopen()
        OpenMain()
        SetupThroughScreens.lstBoxes.Clear()
        MakePicklistItems(4, "CI|Commercial", "MB|Medicare Part B")
        MakeFeeSchedule("STD", "Standard fees")
        MakeFeeSchedule("WC", "Workers comp fees")
        Assert.Empty(SetupThroughScreens.lstBoxes)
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
        SetupThroughScreens.lstBoxes.Clear()
        MakePicklistItems(3, "0B|State License", "1G|UPIN")
        Assert.Empty(SetupThroughScreens.lstBoxes)
        ' Custom Fields: a dropdown field of the Address form, stored as text
        TestDatabase.GrantAllRights()
        Dim frmFields As frmCustomFields = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdCustomFields)
        frmFields.cboDataEntryForm.SelectedIndex = 1
        Dim oHandler As [Delegate] = CType(GetType(DevExpress.XtraLayout.LayoutGroup).GetField("CustomButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmFields.lcgFlxFields), [Delegate])
        oHandler.DynamicInvoke(frmFields.lcgFlxFields, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frmFields.lcgFlxFields.CustomHeaderButtons(0)))
        frmFields.txtCaption.Text = "Referred Via"
        frmFields.txtFieldName.Text = "ReferredVia"
        frmFields.cboControlType.SelectedIndex = 1
        frmFields.txtComboboxItems.Text = "Phone" & vbCrLf & "Web"
        Pump(200)
        frmFields.cmdDetailsOK.PerformClick()
        frmFields.Close()
        Dim frm As frmAddresses = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuOutsideProviders)
        Pump(300)
        frm.cmdAdd.PerformClick()
        frm.txtQCode.Text = "REFLKP"
        frm.txtLastName.Text = "Lookup"
        frm.txtFullName.Text = "Dr Lookup"
        ChooseByKeyboard(frm.lupQualifier1, "UP")
        ChooseByMouse(frm.lupQualifier2, 0)
        CType(frm.LayoutControlAddresses.GetControlByName("cboReferredVia"), DevExpress.XtraEditors.ComboBoxEdit).SelectedIndex = 1
        frm.cmdSave.PerformClick()
        Assert.False(frm.cmdSave.Enabled)
        frm.Close()
        Assert.Equal("1G", Scalar("SELECT QUALIFIER1 FROM ADDRESS WHERE QCODE=@NAME AND ADDRESS_TYPE='R'", "REFLKP"))
        Assert.Equal("0B", Scalar("SELECT QUALIFIER2 FROM ADDRESS WHERE QCODE=@NAME", "REFLKP"))
        Assert.Equal("Web", Scalar("SELECT ReferredVia FROM ADDRESS WHERE QCODE=@NAME", "REFLKP"))

        frm = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuOutsideProviders)
        Pump(300)
        frm.cmdLast.PerformClick()
        Assert.Equal("Dr Lookup", frm.txtFullName.Text)
        Assert.Equal("UPIN(1G)", frm.lupQualifier1.Text)
        Assert.Equal("State License(0B)", frm.lupQualifier2.Text)
        Assert.Equal("Web", frm.LayoutControlAddresses.GetControlByName("cboReferredVia").Text)
        frm.Close()

        ' the field is deleted on Custom Fields (answered Yes), so the other screens showing Address
        ' fields show none
        Dim tmrAnswer As Timer = Nothing
        TestDatabase.AnswerMessageBoxes(tmrAnswer)
        Try
            frmFields = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdCustomFields)
            frmFields.cboDataEntryForm.SelectedIndex = 1
            frmFields.flxFields.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(frmFields.colCaption.Index).Value) = "Referred Via").Selected = True
            oHandler = CType(GetType(DevExpress.XtraLayout.LayoutGroup).GetField("CustomButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmFields.lcgFlxFields), [Delegate])
            oHandler.DynamicInvoke(frmFields.lcgFlxFields, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(frmFields.lcgFlxFields.CustomHeaderButtons(2)))
            frmFields.Close()
        Finally
            tmrAnswer.Dispose()
        End Try
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM CUSTOM_FIELDS WHERE FIELD=@NAME", "ReferredVia")))
    End Sub

    ''' <summary>
    ''' Providers opens with every field of its layout where the designer put it: each visible
    ''' item's control keeps the bounds InitializeComponent gave it, within a pixel.
    ''' </summary>
    <Fact>
    Public Sub ProviderFieldsWhereDesignerPutThem()
        OpenMain()
        Dim dicDesigner As New Dictionary(Of String, Drawing.Rectangle)
        Using frmUnshown As New frmProvider(-1, Nothing, Nothing, -2)
            For Each c As Control In AllControls(frmUnshown.LayoutControlProvider)
                dicDesigner(c.Name) = c.Bounds
            Next
        End Using
        Dim frm As frmProvider = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuProviders)
        Pump(500)
        Dim iChecked As Integer = 0
        For Each oItem In frm.LayoutControlProvider.Items.OfType(Of DevExpress.XtraLayout.LayoutControlItem)()
            Dim c As Control = oItem.Control
            If c Is Nothing OrElse Not c.Visible Then Continue For
            Dim rc As Drawing.Rectangle = dicDesigner(c.Name)
            Assert.True(Math.Abs(c.Left - rc.Left) <= 1 AndAlso Math.Abs(c.Top - rc.Top) <= 1 AndAlso Math.Abs(c.Right - rc.Right) <= 1 AndAlso Math.Abs(c.Bottom - rc.Bottom) <= 1,
                        c.Name & " at " & c.Bounds.ToString() & ", designer " & rc.ToString())
            iChecked += 1
        Next
        Assert.True(iChecked > 30)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Leaving Practice's Zip fills city and state from the ZIPS table when the zip is known (only
    ''' its first five digits are looked up) and leaves them empty, without an error, when not.
    ''' </summary>
    <Fact>
    Public Sub PracticeZipFillsCityAndStateOrLeavesThemEmpty()
        Dim frmMain As frmMain2 = OpenMain()
        Exec("IF NOT EXISTS (SELECT 1 FROM PHX_SHARED.DBO.ZIPS WHERE ZIPCODE='99501') INSERT INTO PHX_SHARED.DBO.ZIPS (ZIPCODE, CITY, STATE) VALUES ('99501', 'ANCHORAGE', 'AK')")
        ' the zip list SetPracticeState loads when a practice opens
        frmMain.LoadZipAutoCompleteCollection()
        Dim frm As frmPractice = MainWindow.ClickItem(frmMain.cmdPractice)
        Pump(300)
        frm.txtCity.Text = "" : frm.txtState.Text = ""
        For Each sZip As String In {"00000", "99501-1234"}
            frm.txtZip.Focus()
            frm.txtZip.Text = sZip
            frm.txtAddress1.Focus()
            Pump(200)
            If sZip = "00000" Then
                Assert.Equal("", frm.txtCity.Text)
                Assert.Equal("", frm.txtState.Text)
            End If
        Next
        Assert.Equal("ANCHORAGE", frm.txtCity.Text)
        Assert.Equal("AK", frm.txtState.Text)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Diagnosis Codes' search lists the practice's DIAGNOSIS codes whose code or description holds
    ''' the term, all selected for import.
    ''' </summary>
    <Fact>
    Public Sub DiagnosisSearchListsMatchingCodes()
        OpenMain()
        SetupThroughScreens.lstBoxes.Clear()
        MakeDiagnosis("M54.50", "Low back pain", "Low back pain, unspecified")
        MakeDiagnosis("R51.9", "Headache")
        Assert.Empty(SetupThroughScreens.lstBoxes)
        Dim frm As frmDiagnosisCodes = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.mnuDxCodes)
        Pump(300)
        frm.cmdSearchNIH.PerformClick()
        frm.txtSearchTerm.Text = "back"
        frm.cmdSearch.PerformClick()
        Assert.Equal(1, frm.viewResults.DataRowCount)
        Assert.Equal("M54.50", frm.viewResults.GetRowCellValue(0, "CODE"))
        Assert.Equal("Low back pain, unspecified", frm.viewResults.GetRowCellValue(0, "DESCRIPTION"))
        Assert.True(frm.viewResults.IsRowSelected(0))
        frm.Close()
    End Sub

    ''' <summary>
    ''' The insert script of the practice's diagnosis codes (dates, empty fields) runs back as SQL
    ''' and adds each code again with its dates; it is run in a transaction rolled back after.
    ''' </summary>
    <Fact>
    Public Sub DiagnosisInsertScriptRunsBack()
        OpenMain()
        SetupThroughScreens.lstBoxes.Clear()
        If CInt(Scalar("SELECT COUNT(*) FROM DIAGNOSIS WHERE QCODE=@NAME", "R51.9")) = 0 Then MakeDiagnosis("R51.9", "Headache")
        Assert.Empty(SetupThroughScreens.lstBoxes)
        Dim iCount As Integer = CInt(Scalar("SELECT COUNT(*) FROM DIAGNOSIS WHERE CREATED_ON IS NOT NULL AND EXPIRATION_DATE IS NULL AND QCODE=@NAME", "R51.9"))
        Dim sScript As String = CreateSQLInsertScript("DIAGNOSIS", True)
        Using trn As SqlTransaction = cnLocal.BeginTransaction()
            Using cmd As New SqlCommand(sScript & "SELECT COUNT(*) FROM DIAGNOSIS WHERE CREATED_ON IS NOT NULL AND EXPIRATION_DATE IS NULL AND QCODE='R51.9'", cnLocal, trn)
                Assert.Equal(2 * iCount, CInt(cmd.ExecuteScalar()))
            End Using
            trn.Rollback()
        End Using
    End Sub

    Private iQuickAdd, iQuickEdit As Integer

    ''' <summary>
    ''' phxLookupEdit's Insert and Edit buttons, clicked with the mouse, raise QuickAdd and
    ''' QuickEdit; Edit only with a record chosen.
    ''' </summary>
    <Fact>
    Public Sub LookupButtonsRaiseQuickAddAndQuickEdit()
        OpenMain()
        Using frmHost As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Drawing.Point(100, 100), .Size = New Drawing.Size(400, 120)}
            Dim lup As New phxLookupEdit With {.ShowInsertButton = True, .ShowEditButton = True, .Location = New Drawing.Point(10, 10), .Width = 300}
            Dim tbl As New DataTable
            tbl.Columns.Add("UID", GetType(Integer)) : tbl.Columns.Add("QCODE")
            tbl.Rows.Add(7, "SEVEN")
            lup.Properties.DataSource = tbl
            lup.Properties.ValueMember = "UID"
            lup.Properties.DisplayMember = "QCODE"
            AddHandler lup.QuickAdd, Sub(s, e) iQuickAdd += 1
            AddHandler lup.QuickEdit, Sub(s, e) iQuickEdit += 1
            frmHost.Controls.Add(lup)
            frmHost.Show()
            Pump(300)
            ' the buttons sit at the right end: drop-down, Insert, Edit
            Dim lstButtons As List(Of Control) = AllControls(lup).Where(Function(c) c.Parent IsNot lup AndAlso Not TypeOf c Is TextBox).OrderBy(Function(c) c.Left).ToList()
            Dim btnInsert As Control = lstButtons(lstButtons.Count - 2), btnEdit As Control = lstButtons(lstButtons.Count - 1)
            MouseClick(btnEdit, btnEdit.Width \ 2, btnEdit.Height \ 2)
            Assert.Equal(0, iQuickEdit)
            lup.EditValue = 7
            MouseClick(btnEdit, btnEdit.Width \ 2, btnEdit.Height \ 2)
            MouseClick(btnInsert, btnInsert.Width \ 2, btnInsert.Height \ 2)
            Assert.Equal(1, iQuickEdit)
            Assert.Equal(1, iQuickAdd)
        End Using
    End Sub

    ''' <summary>
    ''' Picklists: an item added and saved, then its description changed and saved again on the
    ''' still open screen, is stored once with the new description.
    ''' </summary>
    <Fact>
    Public Sub PicklistItemSavedTwiceIsStoredOnce()
        OpenMain()
        Dim iCategory2 As Integer = CInt(Scalar("SELECT UID FROM PICKLIST_HEADERS WHERE QCODE=@NAME", "CATEGORY2"))
        Dim tmrAnswer As Timer = Nothing
        Dim lstTexts As List(Of String) = TestDatabase.AnswerMessageBoxes(tmrAnswer)
        Try
            Dim frm As frmPicklists = MainWindow.ClickItem(Global.Phoenix.My.MyProject.Forms.frmMain2.cmdPicklists)
            Pump(300)
            frm.lupQCODE.EditValue = iCategory2
            Dim iRow As Integer = frm.flxPicklistItems.Rows.Add()
            frm.flxPicklistItems.Rows(iRow).Cells(frm.colQCode.Index).Value = "TWICE"
            frm.flxPicklistItems.Rows(iRow).Cells(frm.colDescription.Index).Value = "Saved once"
            frm.cmdSave.PerformClick()
            frm.flxPicklistItems.Rows(iRow).Cells(frm.colDescription.Index).Value = "Saved once, edited"
            frm.cmdSave.PerformClick()
            Assert.False(frm.cmdSave.Enabled)
            frm.Close()
        Finally
            tmrAnswer.Dispose()
        End Try
        Assert.Empty(lstTexts)
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM PICKLIST_ITEMS WHERE QCODE=@NAME AND PICKLIST_UID=" & iCategory2, "TWICE")))
        Assert.Equal("Saved once, edited", Scalar("SELECT DESCRIPTION FROM PICKLIST_ITEMS WHERE QCODE=@NAME", "TWICE"))
    End Sub

End Class
