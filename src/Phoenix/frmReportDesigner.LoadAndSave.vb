' Hosts the report designer's MDI workspace: it creates unsaved reports, loads saved ones from the
' REPORT_HEADER table, and saves layouts back as XML. Each open report carries its UID in its Tag
' and has an OpenReportSession in dicOpenReports, which links the report, its design tab and its
' options form. Loading, switching tabs and saving all find a report's session through that UID.
' Unsaved reports get negative UIDs counting down from -1000, so they never clash with the
' positive UIDs that can be loaded from the database. The save button turns on when a design panel
' reports a state change and turns off again after each new or loaded report opens.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Xml
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.DataFederation
Imports DevExpress.DataAccess.Excel
Imports DevExpress.DataAccess.Json
Imports DevExpress.DataAccess.Sql
Imports System.Data.SqlClient
Imports System.IO.StringReader
Imports DevExpress.XtraPrinting
Imports System.Linq
Imports DevExpress.DataAccess
Imports DevExpress.DataAccess.ExpressionEditor
Imports DevExpress.XtraReports.Controls

Partial Public Class frmReportDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    Private blnMessingWithSQLText As Boolean = False


    ''' <summary>
    ''' Next temporary UID for an unsaved report; NewReport uses it and then decrements it, so
    ''' successive new reports get -1000, -1001, -1002 and so on.
    ''' </summary>
    Private iNewReportUID As Integer = -1000

    Private blnLoading As Boolean = False

    Private ReadOnly iReportUID As Integer = -1

    ''' <summary>
    ''' Unsaved reports keyed by their temporary UID, so UpdateReportTag can give a report its
    ''' database UID once it has one.
    ''' </summary>
    Private dicNewReports As New Dictionary(Of Integer, XtraReport)
    ''' <summary>
    ''' Maps each open report's UID to its session; SaveCurrentReport looks up options forms here,
    ''' and both NewReport and LoadReport overwrite any entry already held under the same key.
    ''' </summary>
    Friend dicOpenReports As New Dictionary(Of Integer, OpenReportSession)

    ''' <summary>
    ''' The calling UID goes into the read-only field iReportUID, which LoadReport's parameter of
    ''' the same name shadows.
    ''' </summary>
    Public Sub New(Optional iCallingUID As Integer = -1, Optional frmCalling As Form = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iReportUID = iCallingUID
        frmPassedIn = frmCalling
    End Sub

    ''' <summary>
    ''' The commands are hidden by their numeric enum values, and one dock panel is shown by its
    ''' numeric value; the handler is attached so that every design panel created later gets a
    ''' state-change hook.
    ''' </summary>
    Private Sub frmReportDesigner_Load(sender As Object, e As EventArgs) Handles Me.Load
        AddHandler rptDesigner.DesignPanelLoaded, AddressOf DesignPanel_Loaded

        rptDesigner.SetCommandVisibility(CType(3, ReportCommand), CommandVisibility.None)
        rptDesigner.SetCommandVisibility(CType(247, ReportCommand), CommandVisibility.None)
        rptDesigner.SetCommandVisibility(CType(16, ReportCommand), CommandVisibility.None)
        rptDesigner.SetCommandVisibility(CType(177, ReportCommand), CommandVisibility.None)
        rptDesigner.SetCommandVisibility(CType(197, ReportCommand), CommandVisibility.None)
        rptDesigner.SetCommandVisibility(CType(209, ReportCommand), CommandVisibility.None)
        dockManager.SetWindowVisibility(CType(55, DesignDockPanelType), True)

    End Sub

    ''' <summary>
    ''' The home tab is created here rather than in Load, and cmdLoadReport and SaveCurrentReport
    ''' both read frmHomeTab, so they depend on this having run.
    ''' </summary>
    Private Sub frmReportDesigner_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmHomeTab = New frmReportHome
        frmHomeTab.MdiParent = Me ' Asuming tis form is a parent(highest) of all MDI openings
        frmHomeTab.Show()
    End Sub

    Private Sub DesignPanel_Loaded(ByVal s As Object, ByVal dpe As DesignerLoadedEventArgs)
        Dim dp = TryCast(s, XRDesignPanel)
        If dp IsNot Nothing Then
            AddHandler dp.ReportStateChanged, AddressOf Report_State_Changed
        End If
    End Sub

    ''' <summary>
    ''' Any change to a report's state enables saving; NewReport and LoadReport disable it again
    ''' after opening.
    ''' </summary>
    Private Sub Report_State_Changed(sender As Object, e As ReportStateEventArgs)
        cmdSaveReport.Enabled = True
    End Sub

    ''' <summary>
    ''' Puts a new, unconfigured SqlDataSource into the active design panel's designer host
    ''' container, passing "Phoenix" as its name; nothing happens when no design panel exists.
    ''' </summary>
    Private Sub cmdAddPHxDS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdAddPHxDS.ItemClick
        Dim dh As System.ComponentModel.Design.IDesignerHost
        Dim oDesignPanel As Object

        oDesignPanel = ribbonController.XRDesignPanel

        If oDesignPanel IsNot Nothing Then
            dh = oDesignPanel.GetService(GetType(System.ComponentModel.Design.IDesignerHost))

            Dim newSqlDS As SqlDataSource
            newSqlDS = New SqlDataSource
            DevExpress.XtraReports.Design.DesignToolHelper.AddToContainer(dh, newSqlDS, "Phoenix")
        End If
    End Sub

    ''' <summary>
    ''' Walks every design tab and copies the UID of the matching session into that report's Tag;
    ''' reports with no session keep their existing Tag.
    ''' </summary>
    Private Sub cmdEditSQL_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdEditSQL.ItemClick
        If rptDesigner.XtraTabbedMdiManager.View.Documents.Count = 0 Then Exit Sub
        For x As Integer = 0 To rptDesigner.XtraTabbedMdiManager.View.Documents.Count - 1
            Dim thisDoc As DevExpress.XtraBars.Docking2010.Views.BaseDocument = rptDesigner.XtraTabbedMdiManager.View.Documents(x)
            Dim thisDV As DevExpress.XtraReports.UserDesigner.Native.XRDesignPanelForm = TryCast(thisDoc.Form, DevExpress.XtraReports.UserDesigner.Native.XRDesignPanelForm)
            If thisDV IsNot Nothing Then
                Dim reportDesigner As DevExpress.XtraReports.UserDesigner.XRDesignPanel = thisDV.DesignPanel
                Dim report As DevExpress.XtraReports.UI.XtraReport = reportDesigner.Report

                ' Each report keeps the UID of its own session, which Save and the tab lookups read.
                For Each kvp In dicOpenReports
                    If kvp.Value.Report Is report Then report.Tag = kvp.Key
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Worked example: the first call uses UID -1000 and the title "New Report"; the next uses
    ''' -1001, and since -1001 + 1000 = -1, its title is "New Report (1)".
    ''' </summary>
    Public Sub NewReport()
        Dim rptUnbound As New DevExpress.XtraReports.UI.XtraReport
        Dim sTitle As String = ""

        rptUnbound.Tag = iNewReportUID
        If iNewReportUID < -1000 Then
            sTitle = "New Report (" & Math.Abs(iNewReportUID + 1000) & ")"
        Else
            sTitle = "New Report"
        End If
        rptUnbound.DisplayName = sTitle
        dicNewReports.Add(iNewReportUID, rptUnbound)

        rptUnbound.ReportUnit = ReportUnit.Inch
        rptUnbound.SnappingMode = SnappingMode.SnapToGrid
        rptUnbound.SnapGridSize = 10
        rptDesigner.OpenReport(rptUnbound)

        ' Pending messages are pumped before ActiveMdiChild is read as the design tab of the
        ' report just opened.
        Application.DoEvents()

        Dim thisTab As Form = Me.ActiveMdiChild()
        If thisTab IsNot Nothing Then thisTab.Text = sTitle & " - Design"

        Dim frmReportOptions As frmReportOptions = New frmReportOptions(iNewReportUID, sTitle)
        frmReportOptions.Text = sTitle & " - Options"
        frmReportOptions.MdiParent = Me
        frmReportOptions.Tag = iNewReportUID
        frmReportOptions.Show()

        Dim theseReportDetails As New OpenReportSession
        theseReportDetails.ReportUID = iNewReportUID
        theseReportDetails.Report = rptUnbound
        theseReportDetails.OptionsForm = frmReportOptions
        theseReportDetails.DesignTab = thisTab

        dicOpenReports(iNewReportUID) = theseReportDetails
        If thisTab IsNot Nothing Then
            thisTab.Activate()
            thisTab.Tag = iNewReportUID
        End If
        ' The decrement happens only after the session is stored, so the UID used throughout this
        ' call stays the same.
        iNewReportUID -= 1

        cmdSaveReport.Enabled = False
    End Sub

    ''' <summary>
    ''' Only reports still in dicNewReports are retagged; the entry is then removed, so a second
    ''' call with the same old UID has no effect.
    ''' </summary>
    Public Sub UpdateReportTag(oldUID As Integer, newUID As Integer)
        If dicNewReports.ContainsKey(oldUID) Then
            dicNewReports(oldUID).Tag = newUID
            dicNewReports.Remove(oldUID)

        End If
    End Sub

    ''' <summary>
    ''' Every design tab whose report Tag equals the UID is activated; the report is loaded from the
    ''' database only when none matches.
    ''' </summary>
    Public Sub ShowReport(iUID As Integer)
        Dim blnFoundTab As Boolean = False
        If rptDesigner.XtraTabbedMdiManager IsNot Nothing Then
            If rptDesigner.XtraTabbedMdiManager.View.Documents.Count > 0 Then
                For x As Integer = 0 To rptDesigner.XtraTabbedMdiManager.View.Documents.Count - 1
                    Dim thisDoc As DevExpress.XtraBars.Docking2010.Views.BaseDocument = rptDesigner.XtraTabbedMdiManager.View.Documents(x)

                    Dim thisDV As DevExpress.XtraReports.UserDesigner.Native.XRDesignPanelForm = TryCast(thisDoc.Form, DevExpress.XtraReports.UserDesigner.Native.XRDesignPanelForm)

                    If thisDV IsNot Nothing Then
                        Dim reportDesigner As DevExpress.XtraReports.UserDesigner.XRDesignPanel = thisDV.DesignPanel

                        Dim report As DevExpress.XtraReports.UI.XtraReport = reportDesigner.Report

                        If report.Tag = iUID Then
                            rptDesigner.XtraTabbedMdiManager.View.ActivateDocument(thisDV)
                            blnFoundTab = True
                        End If
                    End If
                Next
            End If
        End If

        If blnFoundTab = False Then
            LoadReport(iUID)
        End If
    End Sub

    ''' <summary>
    ''' Only positive UIDs are loaded, which leaves out the negative temporary UIDs of unsaved
    ''' reports.
    ''' </summary>
    Private Sub cmdLoadReport_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdLoadReport.ItemClick
        Dim reportUID As Integer = frmHomeTab.viewReports.GetFocusedRowCellValue("UID")

        If reportUID > 0 Then
            LoadReport(reportUID)
        End If
    End Sub

    ''' <summary>
    ''' If the header query fails or returns no row, every string stays empty and a blank report
    ''' with this UID still opens. With several rows, the last one read wins.
    ''' </summary>
    Public Sub LoadReport(ByVal iReportUID As Integer)
        Dim sXMLData As String = ""
        Dim sSQL As String = ""
        Dim sAvailability As String = ""
        Dim sReportName As String = ""
        Dim rpt As XtraReport

        Using sql1 As New SqlCommand("SELECT * FROM REPORT_HEADER WHERE UID=@UID", cnLocal)
            sql1.Parameters.AddWithValue("@UID", iReportUID)

            Try
                Using reader As SqlDataReader = sql1.ExecuteReader()
                    While reader.Read
                        ' A row whose first column is null is skipped entirely.
                        If IsDBNull(reader.Item(0)) = False Then
                            sXMLData = reader("LAYOUT_XML").ToString
                            sSQL = reader("SQL").ToString
                            sAvailability = reader("Availability").ToString
                            sReportName = reader("NAME").ToString
                        End If
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        rpt = New XtraReport
        rpt.Tag = iReportUID

        If sXMLData <> "" Then
            ' The layout is decoded as UTF-8, matching SerializeReportToXML, so a saved layout
            ' loads back unchanged.
            Dim bArray() As Byte = UTF8Encoding.UTF8.GetBytes(sXMLData)

            Using ms As New MemoryStream(bArray)
                rpt.LoadLayoutFromXml(ms)
            End Using
        End If

        If sSQL <> "" Then
            Dim dt As New DataTable("REPORT_DATA")
            ' sSQL is replaced by its cleaned form, and that cleaned text is also what
            ' AssignDataSource receives further down.
            sSQL = CleanSQLQuery(sSQL)
            Using sql1 As New SqlCommand(sSQL, cnLocal)
                Try
                    Using reader = sql1.ExecuteReader()
                        dt.Load(reader)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            ' The DataTable is attached even when the query failed, in which case it is empty.
            rpt.DataSource = dt
        End If

        rpt.ReportUnit = ReportUnit.Inch
        rpt.SnappingMode = SnappingMode.SnapToGrid
        rpt.SnapGridSize = 10
        rptDesigner.OpenReport(rpt)
        Dim frmReportOptions As frmReportOptions = New frmReportOptions(iReportUID, sReportName)
        frmReportOptions.Text = sReportName & " - Options"
        frmReportOptions.Tag = iReportUID
        frmReportOptions.MdiParent = Me
        Application.DoEvents()

        Dim thisTab As Form = Me.ActiveMdiChild()
        If thisTab IsNot Nothing Then
            thisTab.Text = sReportName & " - Design"
            thisTab.Tag = iReportUID
        End If

        Dim theseReportDetails As New OpenReportSession
        theseReportDetails.ReportUID = iReportUID
        theseReportDetails.Report = rpt
        theseReportDetails.OptionsForm = frmReportOptions
        theseReportDetails.DesignTab = thisTab

        ' The session is registered before the options form is shown and before AssignDataSource
        ' runs.
        dicOpenReports(iReportUID) = theseReportDetails

        frmReportOptions.Show()
        If thisTab IsNot Nothing Then thisTab.Activate()

        If sSQL <> "" Then
            AssignDataSource(sSQL, iReportUID)
        End If

        If _toolBoxPanel Is Nothing Then
            _toolBoxPanel = Enumerable.OfType(Of XRToolBoxPanel)(Me.Controls).FirstOrDefault()
        End If

        ' Worked example: if the layout's DisplayName is "Sales", it becomes "<NAME> - Design"; a
        ' name already ending in " - Design" is left as is.
        If Not rpt.DisplayName.EndsWith(" - Design") Then
            rpt.DisplayName = sReportName & " - Design"
            If thisTab IsNot Nothing Then thisTab.Text = sReportName & " - Design"
        End If

        cmdSaveReport.Enabled = False

    End Sub


    Private Sub rptDesigner_AnyDocumentActivated(sender As Object, e As DevExpress.XtraBars.Docking2010.Views.DocumentEventArgs) Handles rptDesigner.AnyDocumentActivated
        Dim activeReport As DevExpress.XtraReports.UI.XtraReport = GetActiveReport()

        If activeReport Is Nothing Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 when no report is active or its Tag is not numeric.
    ''' </summary>
    Private Function GetReportUIDFromTag() As Integer
        Dim activeReport As DevExpress.XtraReports.UI.XtraReport = GetActiveReport()

        If activeReport IsNot Nothing Then
            If IsNumeric(activeReport.Tag) Then
                Return activeReport.Tag
            End If
        End If

        Return -1
    End Function

    Private Sub cmdSaveReport_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdSaveReport.ItemClick
        SaveCurrentReport()
    End Sub

    Public Sub SaveCurrentReport()
        ' The UID is read from the Tag of the report whose layout is saved (the last active
        ' design panel's), whichever tab or options form is active.
        Dim reportUID As Integer = rptDesigner.ActiveDesignPanel.Report.Tag

        ' The layout is serialized before the options form is looked up, so both save paths write
        ' the same XML.
        Dim sXMLData As String = SerializeReportToXML(rptDesigner.ActiveDesignPanel.Report)

        Dim frmReportOptions As frmReportOptions = GetOptionsFormForUID(reportUID)

        If frmReportOptions IsNot Nothing Then
            frmReportOptions.SaveReport(sXMLData)
        Else
            'If we didn't find options form, just save XML directly to database since we have the UID in the tag
            SaveXMLToDB(reportUID, sXMLData)
        End If

        ' The home tab's report list is reloaded after either save path.
        frmHomeTab.LoadReports()
    End Sub


    ''' <summary>
    ''' Saves the layout into memory and decodes the bytes as UTF-8, the same encoding LoadReport
    ''' uses to read it back.
    ''' </summary>
    Public Function SerializeReportToXML(ByVal rpt As XtraReport) As String
        Using memoryStream As New MemoryStream()
            rpt.SaveLayoutToXml(memoryStream)
            Return Encoding.UTF8.GetString(memoryStream.ToArray())
        End Using
    End Function

    ''' <summary>
    ''' Returns Nothing when the UID has no session, which sends SaveCurrentReport to the direct
    ''' database write.
    ''' </summary>
    Private Function GetOptionsFormForUID(uid As Integer) As frmReportOptions
        If dicOpenReports.ContainsKey(uid) Then
            Return dicOpenReports(uid).OptionsForm
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Writes only the layout and the server's current time; if no REPORT_HEADER row has this UID,
    ''' the UPDATE changes nothing and no message appears.
    ''' </summary>
    Private Sub SaveXMLToDB(reportUID As Integer, sXML As String)
        Using sql1 As New SqlCommand("UPDATE REPORT_HEADER SET LAYOUT_XML = @XML, Modified_On = GETDATE() WHERE UID = @UID", cnLocal)
            sql1.Parameters.AddWithValue("@XML", sXML)
            sql1.Parameters.AddWithValue("@UID", reportUID)

            Try
                sql1.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Error saving report layout: " & ex.Message)
            End Try
        End Using
    End Sub

End Class
