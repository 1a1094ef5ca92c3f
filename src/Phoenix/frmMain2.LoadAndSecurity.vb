' Handles the main ribbon form's startup, the ribbon commands that open child forms, the switch
' between the practice-open and no-practice states, and per-user ribbon permissions. Load builds
' the local data folder path through two created subfolders under the common application data
' folder, renames two skin menu entries, reads a cloud-mode command line switch and registers
' deserialization assemblies. It then starts tmrGo, which carries startup on from there.
' SetPracticeState(True) checks the database structure version against 25, loads preferences and
' zip lookups, runs pending .ssq script files, loads style preferences and report buttons, and
' finally calls ApplySecurity unless the user label reads SYSTEM. blnLoadingValues and
' lblCurrentUser decide when skin and tab changes are saved as user design preferences.
Imports System.IO
Imports System.Reflection
Imports System.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Data.DataTableExtensions
Imports DevExpress.XtraEditors
Imports System.Threading
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraReports.UI
Imports DevExpress.DataAccess
Imports DevExpress.Office

Partial Public Class frmMain2
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' The data folder is set to CommonApplicationData first so logging works during startup. It is
    ''' moved down to SELRABEX\Phoenix\ step by step.
    ''' </summary>
    Private Sub frmMain2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        'this will be overridden later in the startup but is added here so we can log anything during startup
        gloLocalDataFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        ' EndingSlash is used at every join so a separator is added only when the path lacks one.
        ' Each folder is created only if missing, so later loads leave existing folders and their
        ' files untouched.
        If Directory.Exists(EndingSlash(gloLocalDataFolder) & "SELRABEX") = False Then
            Directory.CreateDirectory(EndingSlash(gloLocalDataFolder) & "SELRABEX")
        End If
        ' The Phoenix subfolder is created under SELRABEX before the path is extended, so both
        ' levels exist before the final path is used.
        gloLocalDataFolder = EndingSlash(gloLocalDataFolder) & "SELRABEX\"
        If Directory.Exists(EndingSlash(gloLocalDataFolder) & "Phoenix") = False Then
            Directory.CreateDirectory(EndingSlash(gloLocalDataFolder) & "Phoenix")
        End If

        ' This label shows the Windows account name, which is separate from the application user
        ' held in lblCurrentUser.
        lblWindowsUser.Text = "Win User: " & Environment.UserName

        ' From here on gloLocalDataFolder ends in a backslash and names the second subfolder.
        ' SetPracticeState later lists *.ssq files from this folder.
        gloLocalDataFolder = EndingSlash(gloLocalDataFolder) & "Phoenix\"
        ' Tabbed MDI is on by default; ckTabs_CheckedChanged detaches the manager when the user
        ' turns tabs off.
        mdiTabManager.MdiParent = Me
        'Mod all of the named styles for the ribbon
        For i = 0 To mnuSkin.ItemLinks.Count - 1
            ' Entries are matched by their displayed caption, so only these two built-in style
            ' entries are renamed. DirectCast expects their items to be BarButtonItem and would
            ' throw for any other item type.
            If mnuSkin.ItemLinks(i).Caption = "DevExpress Style" Then
                With DirectCast(mnuSkin.ItemLinks(i).Item, DevExpress.XtraBars.BarButtonItem)
                    .Caption = "Default Skin"
                    .ImageUri.Uri = "Apply"
                End With
            ElseIf mnuSkin.ItemLinks(i).Caption = "DevExpress Dark Style" Then
                With DirectCast(mnuSkin.ItemLinks(i).Item, DevExpress.XtraBars.BarButtonItem)
                    .Caption = "Default Dark Skin"
                    .ImageUri.Uri = "Apply"
                End With
            End If
        Next

        ' The handler is attached on each load and then runs for every skin change made through
        ' the default look and feel.
        AddHandler DevExpress.LookAndFeel.UserLookAndFeel.Default.StyleChanged, AddressOf MyStyleChanged

        Dim asCommandArgs() As String = System.Environment.GetCommandLineArgs()
        Dim l As Integer
        ' GetCommandLineArgs puts the executable path at index 0, so UBound > 0 means at least one
        ' real argument was given. The loop still starts at 0. Matching ignores case through
        ' ToUpper but needs the exact text with no spaces: "cloudmode=on" sets blnCloudMode and
        ' locks the window maximized without minimize or maximize boxes.
        If UBound(asCommandArgs) > 0 Then
            For l = 0 To UBound(asCommandArgs)
                If asCommandArgs(l).ToUpper = "CLOUDMODE=ON" Then
                    Me.MinimizeBox = False
                    Me.MaximizeBox = False
                    Me.WindowState = FormWindowState.Maximized
                    blnCloudMode = True
                End If
            Next
        End If

        'we added this so it is safe to add this in later versions of phoenix without triggering security exceptions
        DeserializationSettings.RegisterTrustedAssembly(GetType(System.Data.DataTable).Assembly) 'most
        ' Each call passes the assembly that holds the named type, so types from the DataTable,
        ' XtraReport and SqlDataSource assemblies are registered with DevExpress for
        ' deserialization.
        DeserializationSettings.RegisterTrustedAssembly(GetType(DevExpress.XtraReports.UI.XtraReport).Assembly) 'XtraReport
        DeserializationSettings.RegisterTrustedAssembly(GetType(DevExpress.DataAccess.Sql.SqlDataSource).Assembly) 'SQLDataSource


        ' Load ends here. The rest of startup runs from the tmrGo tick, which can only fire after
        ' Load has returned.
        tmrGo.Enabled = True  'start the timer and allow the rest of validation to happen.
    End Sub

    ''' <summary>
    ''' Forms given MdiParent = Me open inside the main window, as tabs while mdiTabManager is
    ''' attached. A new instance is built on each click, so repeated clicks open several windows.
    ''' </summary>
    Public Sub mnuPracticeInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPracticeInfo.ItemClick
        Dim oItem As New frmPractice
        oItem.MdiParent = Me
        oItem.Show()
    End Sub

    Public Sub mnuPreferences_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPreferences.ItemClick
        ' This uses the form's default instance, so the same form object is reused between clicks
        ' and shown modally.
        frmPreferences.ShowDialog()
    End Sub

    Public Sub mnuUsers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuUsers.ItemClick
        Dim oItem As New frmUsers
        oItem.MdiParent = Me
        oItem.Show()
    End Sub

    Private Sub mnuUserPrefs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserPreferences.ItemClick
        Dim oItem As New frmUserPreferences
        oItem.MdiParent = Me
        oItem.Show()
    End Sub

    Private Sub DatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatabase.ItemClick
        Dim oItem As New frmDatabaseOptions
        ' Owner is set instead of MdiParent because a modal dialog cannot be an MDI child.
        oItem.Owner = Me
        oItem.ShowDialog()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.ItemClick
        frmAbout.Show()
    End Sub

    Private Sub mnuBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackup.ItemClick
        frmBackup.ShowDialog()
    End Sub

    Private Sub cmdPatients_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPatients.ItemClick
        ' The shared gloFormLoadModifier is reset to an empty string before the patient form is
        ' constructed, so this command never passes on a value set by an earlier caller.
        gloFormLoadModifier = ""
        Dim oItem As New frmPatient(-1, Nothing, Nothing, Nothing)
        oItem.MdiParent = Me
        oItem.Show()
    End Sub

    Private Sub mnuInsuranceCompanies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsurance.ItemClick
        Dim oItem As New frmInsurance(-1, Nothing, Nothing)
        oItem.MdiParent = Me
        oItem.Show()
    End Sub

    Private Sub mnuChoosePractice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenPractice.ItemClick

    End Sub

    Private Sub mnuNewPractice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewPractice.ItemClick
        frmNewPractice.Show()
    End Sub

    Private Sub QuickPickUnitsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnits.ItemClick
        frmQuickPickUnits.Show()
    End Sub

    Private Sub QuickPickOtherToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPKOther.ItemClick
        frmQuickPickOther.Show()
    End Sub

    Private Sub mnuSurgicalProcedures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSurgicalProcedures.ItemClick
        frmSurgicalProcedures.Show()
    End Sub

    Private Sub mnuWorkStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWorkStatus.ItemClick
        frmWorkStatus.Show()
    End Sub

    Private Sub mnuUserSecurityTemplates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserSecurityTemplates.ItemClick
        frmUserSecurityTemplates.Show()
    End Sub

    Private Sub mnuUIOffice2007_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUIOffice2007.ItemClick
        ' Each of these six handlers changes only the ribbon's RibbonStyle; the choice is not
        ' saved by these handlers.
        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2007
    End Sub

    Private Sub mnuUIOffice2010_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUIOffice2010.ItemClick
        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2010
    End Sub

    Private Sub mnuUIOffice2013_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUIOffice2013.ItemClick
        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2013
    End Sub

    Private Sub mnuUIMacOffice_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUIMacOffice.ItemClick
        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.MacOffice
    End Sub

    Private Sub mnuUIOfficeUniversal_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUIUniversal.ItemClick
        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.OfficeUniversal
    End Sub

    Private Sub mnuOffice2019_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUIOffice2019.ItemClick
        ribbonMain.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2019
    End Sub

    Private Sub cmdSchedule_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdSchedule.ItemClick
        ' frmSchedule is the default instance, so every click shows the same schedule window,
        ' placed inside the main window.
        frmSchedule.MdiParent = Me
        frmSchedule.Show()
    End Sub

    Private Sub ribbonMain_RibbonStyleChanged(sender As Object, e As DevExpress.XtraBars.Ribbon.RibbonStyleChangedEventArgs) Handles ribbonMain.RibbonStyleChanged

    End Sub

    Private Sub cmdCheckEligibility_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdCheckEligibility.ItemClick
        Dim oItem As New frmEligibility(-1, Nothing, -1)
        oItem.MdiParent = Me
        oItem.Show()
    End Sub

    Private Sub ckTabs_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ckTabs.CheckedChanged

        ' blnLoadingValues prevents re-entry and blocks saving while values are being loaded. An
        ' empty lblCurrentUser means no user is signed in, so nothing changes. Example: unchecking
        ' while signed in detaches mdiTabManager, enables rpgTile and then saves the design
        ' preferences.
        If blnLoadingValues = False And lblCurrentUser.Text <> "" Then
            blnLoadingValues = True
            If ckTabs.Checked = True Then
                mdiTabManager.MdiParent = Me
                rpgTile.Enabled = False
            Else
                mdiTabManager.MdiParent = Nothing
                rpgTile.Enabled = True
            End If
            SaveUserDesignPreferences()
            blnLoadingValues = False
        End If
    End Sub


    Private Sub mnuDxCodes_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuDxCodes.ItemClick
        Dim oItem As New frmDiagnosisCodes
        oItem.MdiParent = Me
        oItem.Show()
    End Sub

    ''' <summary>
    ''' Shows or hides the practice ribbon pages. True also runs the full practice-open sequence,
    ''' and it calls itself with False to back out when the version check fails or the upgrade
    ''' dialog is not confirmed.
    ''' </summary>
    Public Sub SetPracticeState(blnIn As Boolean)

        ribPatients.Visible = blnIn
        ' ribClinical stays hidden in both states.
        ribClinical.Visible = False
        ribReports.Visible = blnIn
        ribSchedule.Visible = blnIn
        ribBilling.Visible = blnIn
        ribAdmin.Visible = blnIn
        ribWindow.Visible = blnIn
        mnuSettings.Visibility = If(blnIn, DevExpress.XtraBars.BarItemVisibility.Always, DevExpress.XtraBars.BarItemVisibility.Never)


        If blnIn = True Then

            'Load DX codes so next forms open faster.
            LoadDxCodesAsync()

            'Load FTPOptions
            LoadFTPOptions()

            mnuExport.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            mnuImport.Visibility = DevExpress.XtraBars.BarItemVisibility.Always


            cmdClosePractice.Enabled = True

            'Set the form title with the current executable time stamp
            If Dir(EndingSlash(My.Application.Info.DirectoryPath) & "Phx.exe") <> "" Then
                ' The title shows the executable's last-write date as MM/dd/yy plus the database
                ' name of cnLocal. Dir returns "" when the file is absent, and the title then has
                ' no date.
                Me.Text = "Phoenix Office Management (" & Format(FileDateTime(EndingSlash(My.Application.Info.DirectoryPath) & "Phx.exe"), "MM/dd/yy") & ") - " & cnLocal.Database
            Else
                Me.Text = "Phoenix Office Management - " & cnLocal.Database
            End If

            'set DBversion
            igloDBversion = 0
            ' The version is read from a database-level extended property, which is class 0 in
            ' sys.extended_properties. If the property is missing, not numeric or the query fails,
            ' igloDBversion stays 0, and the check below then offers the upgrade.
            Using cmdData As New SqlClient.SqlCommand("SELECT Value FROM sys.extended_properties WHERE class = 0 and name = 'DBVersion'", cnLocal)
                Try
                    Using rdData As SqlClient.SqlDataReader = cmdData.ExecuteReader()
                        If rdData.HasRows Then
                            rdData.Read()
                            'igloDBversion INT Version field for the data structure 'DBVersion'
                            If IsNumeric(rdData(0)) Then
                                igloDBversion = CInt(rdData(0))
                            End If
                        End If
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            'Check to see if the structure needs updating.
            If igloDBversion < 25 Then
                ' 25 is the only version accepted without action. Below it the upgrade dialog must
                ' return OK. For example, version 24 with the dialog cancelled runs
                ' SetPracticeState(False), which hides the pages and calls LeavePractice. Above 25
                ' the practice is always closed.
                Dim response As DialogResult = frmUpgradeDatabaseVersion.ShowDialog()
                If response <> System.Windows.Forms.DialogResult.OK Then
                    SetPracticeState(False)
                    Exit Sub
                End If
            ElseIf igloDBversion > 25 Then
                MsgBox("The database you are trying to open has already been opened and upgraded by a newer version of Phoenix. You will need to use the check for updates feature to download and install a newer version of Phoenix to access this practice.")
                SetPracticeState(False)
                Exit Sub
            End If
            ' If PREFERENCES has several rows, the values of the last row read win. With no rows,
            ' the five report globals keep whatever values they already held.
            Using cmmd As New SqlClient.SqlCommand("SELECT * FROM PREFERENCES", cnLocal)
                Try
                    Using drd As SqlClient.SqlDataReader = cmmd.ExecuteReader()
                        Do While drd.Read
                            'NEW or CHANGED global variables go here:
                            'gloInitialExamReport VARCHAR(50) Default report file name for Initial Exams
                            gloInitialExamReport = drd("DEFAULT_INITIAL_FORMAT").ToString
                            'gloDailyNoteReport VARCHAR(50) Default report file name for Daily Notes
                            gloDailyNoteReport = drd("DEFAULT_DAILY_FORMAT").ToString
                            'gloAnnualNoteReport VARCHAR(50) Default report file name for Annual Notes
                            gloAnnualNoteReport = drd("DEFAULT_ANNUAL_FORMAT").ToString
                            'gloProgressReport VARCHAR(50) Default report file name for Progress Notes
                            gloProgressReport = drd("DEFAULT_PROGRESS_FORMAT").ToString
                            'gloDischargeReportFile VARCHAR(50) Default report file name for Discharge Exams
                            gloDischargeReportFile = drd("DEFAULT_DISCHARGE_FORMAT").ToString
                        Loop
                        drd.Close()
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            'Set up Zip autocomplete list
            LoadZipAutoCompleteCollection()

            ' Files with the .ssq extension in the local data folder are pending SQL scripts. Each
            ' one is read whole, run once against cnLocal and then deleted. Delete sits after the
            ' Try, so a script that fails is also removed after its error is shown.
            Dim di As New IO.DirectoryInfo(gloLocalDataFolder)
            Dim aryFi As IO.FileInfo() = di.GetFiles("*.ssq")
            Dim fi As IO.FileInfo
            Dim strSql As String
            Dim sr As StreamReader

            For Each fi In aryFi
                sr = File.OpenText(fi.FullName)
                strSql = sr.ReadToEnd
                ' A semicolon is put before every line break so each line ends as its own
                ' statement. Example: "UPDATE A SET X=1" newline "UPDATE B SET Y=2" becomes
                ' "UPDATE A SET X=1;" newline "UPDATE B SET Y=2".
                strSql = strSql.Replace(vbNewLine, ";" & vbNewLine)
                sr.Close()
                Using cmmd2 As New SqlCommand(strSql, cnLocal)
                    Try
                        cmmd2.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                fi.Delete()
            Next

            'Set up Style preferences.
            LoadUserStylePreferences()

            LoadReportButtons()

            'Set up security for each user
            If lblCurrentUser.Text.ToUpper <> "SYSTEM" Then
                ' The user named SYSTEM, compared without regard to case, skips the permission
                ' pass, so ribbon items keep the enabled state they already have.
                ApplySecurity()
            End If

        Else
            ' LeavePractice runs before the export, import and close commands are hidden or
            ' disabled.
            LeavePractice()
            mnuExport.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            mnuImport.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            cmdClosePractice.Enabled = False
            If Dir(EndingSlash(My.Application.Info.DirectoryPath) & "Phx.exe") <> "" Then
                Me.Text = "Phoenix Office Management (" & Format(FileDateTime(EndingSlash(My.Application.Info.DirectoryPath) & "Phx.exe"), "MM/dd/yy") & ") - Choose File\Open Practice"
            Else
                Me.Text = "Phoenix Office Management - Choose File\Open Practice"
            End If

        End If


    End Sub

    Public Sub LoadZipAutoCompleteCollection()
        ' Both collections are rebuilt from scratch on each call. ZipLookup is keyed by zip code
        ' text, and its value joins CITY and STATE with ChrW(30), so readers split on that
        ' character. Example: the row 12345, Springfield, IL stores "Springfield" & ChrW(30) &
        ' "IL" under "12345".
        acsZip = New AutoCompleteStringCollection()
        ZipLookup = New Dictionary(Of String, String)
        ' The table is read from the PHX_SHARED database by three-part name through the practice
        ' connection cnLocal.
        Using cmmd As New SqlCommand("SELECT ZIPCODE, CITY, STATE FROM PHX_SHARED.DBO.ZIPS", cnLocal)
            Try
                Using drd As SqlDataReader = cmmd.ExecuteReader()
                    Do While drd.Read
                        acsZip.Add(drd(0).ToString)
                        ' Dictionary.Add throws on a repeated zip code. The Catch then shows the
                        ' message and leaves, and both collections keep only the rows read before
                        ' it.
                        ZipLookup.Add(drd(0).ToString, drd(1).ToString & ChrW(30) & drd(2).ToString)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
    End Sub


    ''' <summary>
    ''' A ribbon item is changed only when both its Tag and its Name are non-empty. Its Enabled
    ''' state then follows HasPermission for the Tag text with PERM_VIEW in dicUserSecurity. Items
    ''' with no tag keep their current state.
    ''' </summary>
    Public Sub ApplySecurity()

        'Ribbon.Items is a generic secured point
        'Ribbon.Pages is a panel level security point

        'This routine applies User security on the ribbon to disable items
        'based upon the security enumerations in SecurityToken

        Dim rbi As DevExpress.XtraBars.BarItem

        For Each rbi In Ribbon.Items
            If rbi.Tag IsNot Nothing Then
                If rbi.Tag.ToString.Length > 0 Then
                    If rbi.Name.Length > 0 Then
                        Dim strMenuItem As String = rbi.Tag.ToString()
                        rbi.Enabled = HasPermission(dicUserSecurity, strMenuItem, PERM_VIEW)
                    End If
                End If
            End If
        Next

        Dim rbp As DevExpress.XtraBars.Ribbon.RibbonPage
        ' Pages are matched by Name, not Tag, and only pages whose name is a key in
        ' dicUserSecurity are touched. The page stays visible, while all of its groups are enabled
        ' or disabled together by the one PERM_VIEW result.
        For Each rbp In Ribbon.Pages

            If rbp.Name IsNot Nothing Then
                If rbp.Name.Length > 0 Then

                    Dim strPage As String = rbp.Name
                    If dicUserSecurity.ContainsKey(strPage) = False Then
                        Continue For
                    End If
                    Dim blnEnable As Boolean = HasPermission(dicUserSecurity, strPage, PERM_VIEW)
                    For Each rpg As DevExpress.XtraBars.Ribbon.RibbonPageGroup In rbp.Groups
                        rpg.Enabled = blnEnable
                    Next
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' This uses the same Tag rule as the first loop of ApplySecurity, but for any ribbon and
    ''' permission dictionary passed in. It has no Name check and no page pass.
    ''' </summary>
    Public Sub ApplySecurityToRibbon(ByVal ribbon As DevExpress.XtraBars.Ribbon.RibbonControl, ByVal dicUserPerms As Dictionary(Of String, Integer))
        For Each rbi As DevExpress.XtraBars.BarItem In ribbon.Items
            If rbi.Tag IsNot Nothing Then
                If rbi.Tag.ToString.Length > 0 Then
                    Dim strMenuItem As String = rbi.Tag.ToString()
                    rbi.Enabled = HasPermission(dicUserPerms, strMenuItem, PERM_VIEW)
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Runs on every skin change and shows the active skin name as the menu caption. Saving uses
    ''' the same two conditions as ckTabs_CheckedChanged, so a skin change made while
    ''' blnLoadingValues is set, or while no user is signed in, is not written to the user's design
    ''' preferences.
    ''' </summary>
    Private Sub MyStyleChanged(sender As Object, e As EventArgs)
        mnuSkin.Caption = LookAndFeel.ActiveSkinName
        If blnLoadingValues = False And lblCurrentUser.Text <> "" Then
            SaveUserDesignPreferences()
        End If
    End Sub


End Class
