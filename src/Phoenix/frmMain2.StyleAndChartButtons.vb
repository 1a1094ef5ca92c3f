' Stores each user's look-and-feel choices in USER_SETTINGS rows keyed by the text of
' lblCurrentUser and AREA 'UI', and holds the main form's ribbon button handlers.
' LoadUserStylePreferences applies the saved skin, palette, ribbon style and window layout. The
' ribbon-style menu handler applies a new style and calls SaveUserDesignPreferences, which
' replaces the whole set of rows. The shared blnLoadingValues flag is raised whenever code changes
' these controls itself, so change handlers that test it do nothing. Most other handlers open a
' form, either a new MDI child of this form or a default form instance, and the rest toggle and
' size the FTP status flyout panel.
Imports System.Data.SqlClient
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Localization.Internal

Partial Public Class frmMain2
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Reads every UI row for the current user over cnLocal, which must already be open, and
    ''' applies each row by its SELECTION value. Rows with an unknown SELECTION or an empty value
    ''' are skipped, so a user with no rows keeps the current look.
    ''' </summary>
    Private Sub LoadUserStylePreferences()
        ' The ORDER BY puts the SKIN row first so the skin is active before the PALETTE row is
        ' applied to ActiveSkinName. If PALETTE came first, the palette would be set on the old
        ' skin and then replaced when the skin changed.
        Using cmd As New SqlCommand("SELECT * FROM [USER_SETTINGS] WHERE AREA = 'UI' AND USER_CODE=@USER_CODE ORDER BY CASE WHEN SELECTION = 'SKIN' THEN 0 ELSE 1 END", cnLocal)
            cmd.Parameters.AddWithValue("@USER_CODE", lblCurrentUser.Text)
            Try
                ' Raised before any control is touched, so setting the menu items' Checked below
                ' raises CheckedChanged in a handler that returns at once, without unchecking
                ' other items or saving.
                blnLoadingValues = True
                Using reader As SqlDataReader = cmd.ExecuteReader
                    Do While reader.Read
                        Select Case reader("SELECTION".ToString)
                            Case "SKIN"
                                If Convert.ToString(reader("STR_VALUE")) <> "" Then
                                    Me.LookAndFeel.SkinName = reader("STR_VALUE").ToString
                                End If
                            Case "PALETTE"
                                If Convert.ToString(reader("STR_VALUE")) <> "" Then
                                    Me.LookAndFeel.SetSkinStyle(Me.LookAndFeel.ActiveSkinName, reader("STR_VALUE").ToString)
                                End If
                            Case "MENU"
                                If Convert.ToString(reader("STR_VALUE")) <> "" Then
                                    ' Stored names are matched as text against the ribbon style
                                    ' names written by SaveUserDesignPreferences. A
                                    ' value with no Case leaves the ribbon unchanged.
                                    Select Case reader("STR_VALUE").ToString
                                        Case "Default"
                                            Me.ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Default
                                            Me.mnuUIDefault.Checked = True
                                        Case "Office2007"
                                            Me.ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2007
                                            Me.mnuUIOffice2007.Checked = True
                                        Case "Office2010"
                                            Me.ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
                                            Me.mnuUIOffice2010.Checked = True
                                        Case "Office2013"
                                            Me.ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2013
                                            Me.mnuUIOffice2013.Checked = True
                                        Case "MacOffice"
                                            Me.ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.MacOffice
                                            Me.mnuUIMacOffice.Checked = True
                                        ' Office2019 checks mnuUIUniversal and Office365 checks
                                        ' mnuUIOffice2019, the reverse of the style names but the
                                        ' same pairing the menu handler uses. A style chosen and
                                        ' saved therefore reloads with the same menu item checked.
                                        Case "Office2019"
                                            Me.ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2019
                                            Me.mnuUIUniversal.Checked = True
                                        Case "Office365"
                                            Me.ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office365
                                            Me.mnuUIOffice2019.Checked = True
                                    End Select
                                End If
                            Case "WINDOWS"
                                ' IsNumeric is False for a DBNull, so a missing INT_VALUE is
                                ' ignored. Only the value 1 switches to separate windows, and 0
                                ' leaves the tabbed layout as it is.
                                If IsNumeric(reader("INT_VALUE")) Then
                                    If reader("INT_VALUE") = 1 Then
                                        ' Saves and restores the flag around the switch. Because
                                        ' the flag is already raised for the whole load, restoring
                                        ' it keeps it raised until the loop ends.
                                        Dim blnWasLoading As Boolean = blnLoadingValues
                                        blnLoadingValues = True
                                        ckWindows.Checked = True
                                        ckTabs.Checked = False
                                        ' Detaching the tab manager from its MDI parent makes
                                        ' child forms show as separate windows instead of tabs.
                                        Me.mdiTabManager.MdiParent = Nothing
                                        blnLoadingValues = blnWasLoading
                                    End If
                                End If
                        End Select
                    Loop
                End Using
                ' Lowered again in Finally, so the flag is cleared even when the query or a row
                ' fails. After a failure the message is shown and rows already applied stay in
                ' effect.
                blnLoadingValues = False
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                blnLoadingValues = False
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Deletes every UI row for the current user, then puts the ribbon back to Default with the
    ''' "McSkin" palette on the active skin. The menu check marks and the windows-or-tabs layout are
    ''' not changed here.
    ''' </summary>
    Private Sub cmdClearUIPreferences_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdClearUIPreferences.ItemClick
        Dim strSQL As String = ""
        strSQL &= "DELETE FROM USER_SETTINGS WHERE AREA = 'UI' and USER_CODE=@USER_CODE;" & vbCrLf
        Using cmd As New SqlCommand(strSQL, cnLocal)
            cmd.Parameters.AddWithValue("@USER_CODE", lblCurrentUser.Text)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The reset runs even when the DELETE failed, so the screen can show defaults while the
        ' old rows remain and return at the next load.
        blnLoadingValues = True
        Me.ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Default
        Me.LookAndFeel.SetSkinStyle(Me.LookAndFeel.ActiveSkinName, "McSkin")
        blnLoadingValues = False

    End Sub

    ''' <summary>
    ''' Replaces the user's UI settings in a single batch: the DELETE clears the old rows and four
    ''' INSERTs write SKIN, PALETTE, MENU and WINDOWS. The set never holds duplicates, and a later
    ''' load sees exactly one row of each kind.
    ''' </summary>
    Private Sub SaveUserDesignPreferences()
        Dim strSQL As String = ""
        strSQL &= "DELETE FROM USER_SETTINGS WHERE AREA = 'UI' and USER_CODE=@USER_CODE;" & vbCrLf
        strSQL &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES (@USER_CODE,'UI','SKIN',0,@SKIN);" & vbCrLf
        strSQL &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES (@USER_CODE,'UI','PALETTE',0,@PALETTE);" & vbCrLf
        strSQL &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES (@USER_CODE,'UI','MENU',0,@MENU);" & vbCrLf
        strSQL &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES (@USER_CODE,'UI','WINDOWS',@WINDOWS,'');" & vbCrLf
        Using cmd As New SqlCommand(strSQL, cnLocal)
            cmd.Parameters.AddWithValue("@USER_CODE", lblCurrentUser.Text)
            cmd.Parameters.AddWithValue("@SKIN", Me.LookAndFeel.ActiveSkinName)
            cmd.Parameters.AddWithValue("@PALETTE", Me.LookAndFeel.ActiveSvgPaletteName)
            ' Saves the enum name, for example Office2019 gives "Office2019". The Case labels in
            ' LoadUserStylePreferences match these names as text.
            cmd.Parameters.AddWithValue("@MENU", Me.ribbonMain.RibbonStyle.ToString)
            ' WINDOWS is saved as 1 when tabs are off, the one value the load treats as separate
            ' windows. With tabs on it is saved as 0, which the load ignores.
            If ckTabs.Checked = False Then
                cmd.Parameters.AddWithValue("@WINDOWS", 1)
            Else
                cmd.Parameters.AddWithValue("@WINDOWS", 0)
            End If
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs for every ribbon-style menu item, but only for changes made by the user while a user is
    ''' shown in lblCurrentUser. The flag is raised first, so unchecking the other items raises
    ''' their CheckedChanged events, which then return early instead of saving again.
    ''' </summary>
    Private Sub mnuMenuStyleOffice2007_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUIOffice2019.CheckedChanged, mnuUIOffice2013.CheckedChanged, mnuUIOffice2010.CheckedChanged, mnuUIOffice2007.CheckedChanged, mnuUIUniversal.CheckedChanged, mnuUIMacOffice.CheckedChanged, mnuUIDefault.CheckedChanged
        If blnLoadingValues = False And lblCurrentUser.Text <> "" Then
            blnLoadingValues = True

            ' TryCast gives Nothing if sender is not a BarCheckItem, and the handler relies on
            ' every item listed in Handles being one.
            Dim it As DevExpress.XtraBars.BarCheckItem = TryCast(sender, DevExpress.XtraBars.BarCheckItem)
            ' When an item becomes checked, all the other items are unchecked so that only one
            ' style shows as selected, and the ribbon style is chosen from the item's Name.
            If it.Checked Then
                If it.Name <> mnuUIDefault.Name Then mnuUIDefault.Checked = False
                If it.Name <> mnuUIMacOffice.Name Then mnuUIMacOffice.Checked = False
                If it.Name <> mnuUIOffice2007.Name Then mnuUIOffice2007.Checked = False
                If it.Name <> mnuUIOffice2010.Name Then mnuUIOffice2010.Checked = False
                If it.Name <> mnuUIOffice2013.Name Then mnuUIOffice2013.Checked = False
                If it.Name <> mnuUIOffice2019.Name Then mnuUIOffice2019.Checked = False
                If it.Name <> mnuUIUniversal.Name Then mnuUIUniversal.Checked = False
                Select Case it.Name
                    Case "mnuUIDefault"
                        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Default
                    Case "mnuUIMacOffice"
                        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.MacOffice
                    Case "mnuUIOffice2007"
                        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2007
                    Case "mnuUIOffice2010"
                        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
                    Case "mnuUIOffice2013"
                        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2013
                    ' mnuUIOffice2019 maps to Office365 and mnuUIUniversal to Office2019, the same
                    ' pairing LoadUserStylePreferences uses when it checks the items.
                    Case "mnuUIOffice2019"
                        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office365
                    Case "mnuUIUniversal"
                        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2019
                End Select
            Else
                ' When the user unchecks the current item, mnuUIDefault is checked again so the
                ' menu still shows a selection.
                mnuUIDefault.Checked = True
                mnuUIMacOffice.Checked = False
                mnuUIOffice2010.Checked = False
                mnuUIOffice2013.Checked = False
                mnuUIOffice2019.Checked = False
                mnuUIUniversal.Checked = False
                ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2019
            End If

            ' Saved while the flag is still raised. SaveUserDesignPreferences catches its own
            ' errors, so the flag is always lowered afterwards.
            SaveUserDesignPreferences()
            blnLoadingValues = False
        End If
    End Sub

    Private Sub mnuMenuStyleDefault_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUIDefault.CheckedChanged
    End Sub


#Region "CHART VIEW BUTTONS"
    ''' <summary>
    ''' Opens frmAddresses as an MDI child of this form with the one-letter code "R" and -1. The
    ''' facilities, attorneys, employers, other-addresses and locations handlers follow the same
    ''' pattern with only the letter changed.
    ''' </summary>
    Private Sub cmdOutsideProviders_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuOutsideProviders.ItemClick
        Dim ad As New frmAddresses("R", -1, Nothing, Nothing)
        ad.MdiParent = Me
        ad.Show()

    End Sub

    Private Sub cmdFacilities_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFacilities.ItemClick
        Dim ad As New frmAddresses("F", -1, Nothing, Nothing)
        ad.MdiParent = Me
        ad.Show()
    End Sub

    Private Sub cmdAttorneys_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAttorneys.ItemClick
        Dim ad As New frmAddresses("A", -1, Nothing, Nothing)
        ad.MdiParent = Me
        ad.Show()
    End Sub

    Private Sub cmdEmployers_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuEmployers.ItemClick
        Dim ad As New frmAddresses("E", -1, Nothing, Nothing)
        ad.MdiParent = Me
        ad.Show()
    End Sub

    Private Sub cmdOtherAddresses_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuOtherAddresses.ItemClick
        Dim ad As New frmAddresses("O", -1, Nothing, Nothing)
        ad.MdiParent = Me
        ad.Show()
    End Sub

    Private Sub mnuInsuranceCompanies_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuInsurance.ItemClick
    End Sub

    Private Sub mnuReferrals_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuReferringProviders.ItemClick
    End Sub

    Private Sub mnuChoosePractice_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuOpenPractice.ItemClick
    End Sub
    ''' <summary>
    ''' Each click creates a new instance, so several picklist windows can be open at once, all
    ''' inside this form.
    ''' </summary>
    Private Sub cmdPicklists_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPicklists.ItemClick
        Dim pl As New frmPicklists("", Nothing, -1)
        pl.MdiParent = Me
        pl.Show()
    End Sub

    Private Sub mnuProviders_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuProviders.ItemClick
        Dim provider As New frmProvider(-1, Me, Nothing, -2)
        provider.MdiParent = Me
        provider.Show()
    End Sub

    Private Sub cmdImportNPIDB_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdImportNPIDB.ItemClick
        ' Uses the VB default instance, so repeated clicks show the same form again rather than
        ' opening another, and it is not an MDI child of this form.
        frmNPILoader.Show()
    End Sub

#End Region

    Private Sub cmdCustomFields_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdCustomFields.ItemClick
        frmCustomFields.Show()
    End Sub

    Private Sub DatabaseToolStripMenuItem_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuDatabase.ItemClick

    End Sub

    Private Sub cmdChangeDBServer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDBOptions.ItemClick
        frmDatabaseOptions.Show()
    End Sub

    Private Sub cmdClosePractice_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdClosePractice.ItemClick
        ' Closing the practice is done by SetPracticeState(False).
        SetPracticeState(False)
    End Sub

    Private Sub cmdOpenPractice_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdOpenPractice.ItemClick
        ' The Using block disposes the dialog after it closes. ConnectToPractice runs only when
        ' the dialog returns OK and is passed its SelectedPractice.
        Using da As New frmOpenPractice()
            If da.ShowDialog() = DialogResult.OK Then
                ConnectToPractice(da.SelectedPractice)
            End If
        End Using
    End Sub


    Private Sub cmdUsers_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdUsers.ItemClick
        Dim u As New frmUsers
        u.MdiParent = Me
        u.Show()
    End Sub

    Private Sub cmdAppointmentTypes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAppointmentTypes.ItemClick
        frmApptTypes.Show()
    End Sub

    Private Sub cmdApptStatusCodes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdApptStatusCodes.ItemClick
        frmApptStatusCodes.Show()
    End Sub

    Private Sub cmdResources_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdResources.ItemClick
        Dim r As New frmResources
        r.MdiParent = Me
        r.Show()
    End Sub

    Private Sub cmdPreferences_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPreferences.ItemClick
        Dim p As New frmPreferences
        p.MdiParent = Me
        p.Show()
    End Sub

    Private Sub cmdEDIConnections_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdEDIConnections.ItemClick
        Dim edi As New frmEDIConnection
        edi.MdiParent = Me
        edi.Show()
    End Sub


    Private Sub cmdGuarantors_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdGuarantors.ItemClick
        Dim guar As New frmGuarantor(-1, Nothing, Nothing, "", "", "")
        guar.MdiParent = Me
        guar.Show()
    End Sub

    Private Sub cmdTestChart_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTestChart.ItemClick
        ' Shows in a message box whatever AutoChart returns for a fixed sample name, birth date
        ' string and street.
        MsgBox(AutoChart("JOHN", "SMITH", "19760709", "1234 MAIN ST"))
    End Sub

    Private Sub cmdPatientNotes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPatientNotes.ItemClick
        Dim pn As New frmPatientNotes
        pn.MdiParent = Me
        pn.Show()
    End Sub

    Private Sub cmdNewCustomReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim r As New frmReportDesigner(-1, Me)
        r.Show()

    End Sub

    Private Sub cmdTodaysPatients_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTodaysAppointments.ItemClick
    End Sub

    Private Sub cmdEditCustomReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Fills the lookup form's default instance with saved XML reports, with UID as the key
        ' column. After OK, the chosen ID is read from gloLookupResult and passed to the report
        ' designer.
        frmLookup2.InitializeValues("SELECT [Name],[Availability],[Created_On],[Created_By],[Modified_On],[Modified_By],UID FROM [REPORT_HEADER] WHERE REPORT_TYPE='XML' ORDER BY NAME", Me, "UID", "Please Select a Report", "")
        If frmLookup2.ShowDialog = DialogResult.OK Then
            Dim r As New frmReportDesigner(gloLookupResult, Me)
            r.Show()
        End If
    End Sub

    Private Sub cmdLocations_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdLocations.ItemClick
        Dim ad As New frmAddresses("L", -1, Nothing, Nothing)
        ad.MdiParent = Me
        ad.Show()
    End Sub

    Private Sub cmdWarningCodes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdWarningCodes.ItemClick
        Dim w As New frmWarnings
        w.MdiParent = Me
        w.Show()
    End Sub

    Private Sub cmdFeeScedules_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdFeeScedules.ItemClick
        Dim fe As New frmFeeSchedules(-1, Nothing)
        fe.MdiParent = Me
        fe.Show()
    End Sub

    Private Sub cmdUserPreferences_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdUserPreferences.ItemClick
        Dim up As New frmUserPreferences
        up.MdiParent = Me
        up.Show()
    End Sub

    Private Sub cmdClaimsCenter_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdTaskManager.ItemClick
        Dim tc As New frmTaskCenter
        tc.MdiParent = Me
        tc.Show()
    End Sub

    Private Sub cmdQuotes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdQuotes.ItemClick
        Dim q As New frmQuotes
        q.MdiParent = Me
        q.Show()
    End Sub

    Private Sub BarButtonItem13_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem13.ItemClick
        frmLargeERAParser.Show()
    End Sub

    Private Sub cmdFileMaker_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdFileMaker.ItemClick
        Dim f As New frmFileMaker
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub BarButtonItem14_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim ss As New frmPrintSuperbills(Today, -1, "", "", Nothing)
        ss.MdiParent = Me
        ss.Show()
    End Sub

    Private Sub cmdPractice_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPractice.ItemClick
        Dim p As New frmPractice
        p.MdiParent = Me
        p.Show()
    End Sub

    ''' <summary>
    ''' Switches cnLocal to the "DEMO CLINIC" database, and the connection stays there after this
    ''' returns. It then gives every BRINOMEX_PATIENTS row a chart number made of up to five
    ''' upper-cased letters of the last name and a four-digit suffix.
    ''' </summary>
    Private Sub BarButtonItem14_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        cnLocal.ChangeDatabase("DEMO CLINIC")
        Dim newList As New DataTable("NEW_PATIENTS")
        Dim gloLastname As String = ""
        Dim last5 As String = ""
        Dim nextNumber As Integer
        Dim usedCharts As New List(Of String)
        ' If this load fails, newList stays empty, no rows are updated, and "DONE" is still shown.
        Using cmd As New SqlCommand("SELECT ID, LAST_NAME, FIRST_NAME FROM BRINOMEX_PATIENTS", cnLocal)
            Try
                Using reader As SqlDataReader = cmd.ExecuteReader
                    newList.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Existing PATIENT chart numbers are collected first so that new numbers avoid them. If
        ' this read fails, the list is empty or partial.
        Using cmdPT As New SqlCommand("SELECT [Chart Number] FROM PATIENT", cnLocal)
            Try
                Using reader As SqlDataReader = cmdPT.ExecuteReader
                    Do While reader.Read
                        usedCharts.Add(reader(0).ToString)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        For Each row As DataRow In newList.Rows
            ' Names of five or more characters are cut to five, and shorter names are kept whole.
            ' For example "Smithson" gives "SMITH" and "Li" gives "LI".
            If row("LAST_NAME").ToString.Length > 4 Then
                gloLastname = row("LAST_NAME").ToString.Substring(0, 5)
            Else
                gloLastname = row("LAST_NAME").ToString
            End If
            gloLastname = gloLastname.ToUpper()
            last5 = "0000"
            ' Tries suffix 0000 first, then 0001, 0002 and so on, stopping at the first unused
            ' one. If SMITH0000 and SMITH0001 are taken, the row gets SMITH0002.
            If usedCharts.Contains(gloLastname & last5) Then
                For nextNumber = 1 To 9999
                    last5 = nextNumber.ToString.PadLeft(4, "0"c)
                    If Not usedCharts.Contains(gloLastname & last5) Then
                        Exit For
                    End If
                Next
            End If
            Using cmd As New SqlCommand("UPDATE BRINOMEX_PATIENTS SET CHART = @NEWCHART WHERE ID = @ID", cnLocal)
                cmd.Parameters.AddWithValue("@NEWCHART", gloLastname & last5)
                cmd.Parameters.AddWithValue("@ID", row("ID"))
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' Each assigned number is added to the list, so later rows with the same prefix in
            ' this run take the next suffix instead of repeating it.
            usedCharts.Add(gloLastname & last5)
        Next
        MsgBox("DONE")

    End Sub

#Region "FTP"
    ''' <summary>
    ''' Toggles the small FTP status panel. Showing it unchecks the large-status option and
    ''' collapses the settings and manual-transfer areas before the panel is resized.
    ''' </summary>
    Private Sub mnuFTPShowStatus_Click(sender As Object, e As EventArgs) Handles mnuFTPShowStatus.Click
        If mnuFTPShowStatus.Checked Then
            mnuFTPShowStatus.Checked = False
            flyPanelInterop.HideBeakForm()
        Else
            mnuFTPShowStatus.Checked = True
            mnuFTPShowLargeStatus.Checked = False
            splitFTPSettings.Collapsed = True
            splitFTPManualMode.Collapsed = True
            ' The panel is hidden first so that it is shown again with its new height and
            ' position.
            flyPanelInterop.HideBeakForm(True)
            flyPanelInterop.Height = 234
            ' Keeps the panel near the bottom of the form, for example an 800-pixel-high form
            ' gives Top 550. A form 250 pixels high or less leaves Top unchanged.
            If Me.Height > 250 Then
                flyPanelInterop.Top = Me.Height - 250
            End If
            flyPanelInterop.ShowBeakForm()
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as the small status panel, but for a 465-pixel panel. It unchecks the
    ''' small-status option so that only one size is marked.
    ''' </summary>
    Private Sub mnuFTPShowLargeStatus_Click(sender As Object, e As EventArgs) Handles mnuFTPShowLargeStatus.Click
        If mnuFTPShowLargeStatus.Checked Then
            mnuFTPShowLargeStatus.Checked = False
            flyPanelInterop.HideBeakForm()
        Else

            mnuFTPShowStatus.Checked = False
            mnuFTPShowLargeStatus.Checked = True
            splitFTPSettings.Collapsed = True
            splitFTPManualMode.Collapsed = True
            flyPanelInterop.HideBeakForm(True)
            flyPanelInterop.Height = 465
            ' Places the panel 494 pixels above the form's bottom edge, so a 900-pixel-high form
            ' gives Top 406. A form 500 pixels high or less leaves Top unchanged.
            If Me.Height > 500 Then
                flyPanelInterop.Top = Me.Height - 494
            End If
            flyPanelInterop.ShowBeakForm()
        End If
    End Sub

    Private Sub mnuFTPShowSettings_CheckStateChanged(sender As Object, e As EventArgs) Handles mnuFTPShowSettings.CheckStateChanged
        ' The settings area is collapsed whenever its menu item is unchecked, so the two always
        ' match.
        splitFTPSettings.Collapsed = Not (mnuFTPShowSettings.Checked)
    End Sub

    Private Sub mnuFTPShowFileTransfer_CheckStateChanged(sender As Object, e As EventArgs) Handles mnuFTPShowFileTransfer.CheckStateChanged
        splitFTPManualMode.Collapsed = (Not mnuFTPShowFileTransfer.Checked)
        ' Turning on the manual-transfer area marks the large-status option and sets the large
        ' height. Setting Checked in code does not run the Click handlers above, so the panel is
        ' not repositioned or reshown here.
        If mnuFTPShowFileTransfer.Checked Then
            mnuFTPShowLargeStatus.Checked = True
            mnuFTPShowStatus.Checked = False
            flyPanelInterop.Height = 465
        End If
    End Sub

#End Region

End Class
