' Loads SQL query results into a report that is open in the designer, and writes a saved report's
' database records to an XML file. AssignDataSource runs the query on the shared connection
' cnLocal and wraps the table in a DataSet. It then finds the MDI document whose design panel
' holds the report stored in dicOpenReports under the given UID, and hands both to
' ReplaceDataSource. ReplaceDataSource swaps the source through the designer's component services,
' so the edit is tracked and the report shows as changed. ExportReport reads the header row and
' three child tables keyed by the report UID and saves the XML where the user chooses.
Imports System.Runtime.InteropServices
Imports System.Xml
Imports DevExpress.DataAccess.Sql
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports Newtonsoft.Json

Partial Public Class frmReportDesigner
    Inherits XtraForm

    ''' <summary>
    ''' Does nothing when reportUID has no entry in dicOpenReports, or when the query throws (the
    ''' message is shown first). The table is named REPORT_DATA, the same string later passed as the
    ''' report's data member, so bindings resolve to this table inside the DataSet.
    ''' </summary>
    Public Sub AssignDataSource(ByVal sSQL As String, ByVal reportUID As Integer)

        ' 1. Only apply if the report is open
        If Not dicOpenReports.ContainsKey(reportUID) Then Exit Sub

        ' 2. Build DataTable from SQL + local connection
        Dim dt As New DataTable("REPORT_DATA")
        ' Only queries containing a curly brace go through CleanSQLQuery; any other text runs
        ' exactly as given.
        If sSQL.Contains("{") Or sSQL.Contains("}") Then
            sSQL = CleanSQLQuery(sSQL)
        End If

        Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
            ' ExecuteReader does not open cnLocal itself, so the connection must already be open;
            ' a closed connection or a bad query ends up in the Catch below and leaves the
            ' report's current source untouched.
            Try
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    dt.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox("Error loading data source: " & ex.Message)
                Exit Sub
            End Try
        End Using

        Dim ds_Prev As New DataSet()
        ds_Prev.Tables.Add(dt)

        ' 3. Walk all open report MDI forms and locate *this* report
        If rptDesigner.XtraTabbedMdiManager IsNot Nothing Then
            If rptDesigner.XtraTabbedMdiManager.View.Documents.Count > 0 Then
                ' Report objects are compared by reference, and the loop stops at the first panel
                ' holding this UID's report. If no document matches, the loaded data is discarded
                ' without any message.
                For Each doc As DevExpress.XtraBars.Docking2010.Views.BaseDocument In rptDesigner.XtraTabbedMdiManager.View.Documents
                    Dim sdf As DevExpress.XtraReports.UserDesigner.Native.XRDesignPanelForm = TryCast(doc.Form, DevExpress.XtraReports.UserDesigner.Native.XRDesignPanelForm)
                    If sdf IsNot Nothing Then
                        Dim dp As DevExpress.XtraReports.UserDesigner.XRDesignPanel = sdf.DesignPanel
                        ' We want only the design panel of this report
                        If dp.Report Is dicOpenReports(reportUID).Report Then
                            ReplaceDataSource(dp, ds_Prev, "REPORT_DATA")
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing if the MDI manager is missing, has no documents, has no active document, or
    ''' if the active document's form is not a design panel form or its panel has no report.
    ''' </summary>
    Private Function GetActiveReport() As XtraReport
        If rptDesigner.XtraTabbedMdiManager Is Nothing Then Return Nothing
        If rptDesigner.XtraTabbedMdiManager.View.Documents.Count = 0 Then Return Nothing
        If rptDesigner.XtraTabbedMdiManager.View.ActiveDocument Is Nothing Then Return Nothing

        ' Get the active document
        Dim doc = rptDesigner.XtraTabbedMdiManager.View.ActiveDocument

        ' Get the designer form for the active document
        Dim activeDesignerForm = TryCast(doc.Form, DevExpress.XtraReports.UserDesigner.Native.XRDesignPanelForm)
        If activeDesignerForm Is Nothing Then Return Nothing

        ' Get the report being edited in the active designer form
        Dim activeDesignPanel = activeDesignerForm.DesignPanel
        Dim activeReport As XtraReport = activeDesignPanel.Report
        If activeReport IsNot Nothing Then
            Return activeReport
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' The order matters. The new source is registered with the designer host before the change,
    ''' and the edits are bracketed by OnComponentChanging and OnComponentChanged so change tracking
    ''' sees them. The old source leaves the container only after the report no longer points to it.
    ''' A DataSet is a component, so AssignDataSource's DataSet is always added here.
    ''' </summary>
    Private Sub ReplaceDataSource(ByVal panel As DevExpress.XtraReports.UserDesigner.XRDesignPanel, ByVal newDataSource As Object, ByVal newDataMember As String)
        ' Declared as Object, so DataSource, DataMember and datasourceschema are reached through
        ' late binding and are resolved only at run time.
        Dim report As Object = panel.Report
        Dim oldDataSource = report.DataSource
        Dim host = panel.GetService(Of System.ComponentModel.Design.IDesignerHost)()
        Dim componentToAdd = TryCast(newDataSource, System.ComponentModel.IComponent)
        If componentToAdd IsNot Nothing Then
            DevExpress.XtraReports.Design.DesignToolHelper.AddToContainer(host, componentToAdd)
        End If

        Dim changeService = panel.GetService(Of System.ComponentModel.Design.IComponentChangeService)()
        changeService.OnComponentChanging(report, Nothing)
        DevExpress.XtraReports.DataSourceManager.ReplaceDataSource(report, report.DataSource, newDataSource, True)
        report.DataSource = newDataSource
        report.DataMember = newDataMember
        ' Clears any stored schema so it does not describe the previous source's fields.
        report.datasourceschema = String.Empty

        changeService.OnComponentChanged(report, Nothing, Nothing, Nothing)
        Dim componentToRemove = TryCast(oldDataSource, System.ComponentModel.IComponent)
        If componentToRemove IsNot Nothing Then
            DevExpress.XtraReports.Design.DesignToolHelper.RemoveFromContainer(host, componentToRemove)
        End If

        ' Marks the panel as changed so the designer treats the report as having unsaved edits.
        panel.ReportState = DevExpress.XtraReports.UserDesigner.ReportState.Changed

    End Sub

    Private Sub tmrLoad_Tick(sender As Object, e As EventArgs) Handles tmrLoad.Tick

    End Sub

    Private Sub cmdReportOptions_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdReportOptions.ItemClick
        ' Find the UID of the active report
        Dim reportUID As Integer = -1
        For Each kvp In dicOpenReports
            If kvp.Value.Report Is rptDesigner.ActiveDesignPanel?.Report Then
                reportUID = kvp.Key
                Exit For
            End If
        Next
        If reportUID = -1 Then
            MsgBox("No active report found.")
            Exit Sub
        End If

        ' If the options form is already open, focus it
        Dim rptUsr = dicOpenReports(reportUID)
        ' Keeps one options form per report: a live form is brought forward instead of opening a
        ' second one, while a disposed form is replaced.
        If rptUsr.OptionsForm IsNot Nothing AndAlso Not rptUsr.OptionsForm.IsDisposed Then
            rptUsr.OptionsForm.Activate()
            Exit Sub
        End If

        ' Otherwise, create a new Options form for this report
        Dim frm As New frmReportOptions(reportUID, rptUsr.Report.DisplayName)
        frm.Text = rptUsr.Report.DisplayName & " - Options"
        frm.MdiParent = Me
        ' Storing the form on the report's entry is what lets the check above find it on the next
        ' click.
        rptUsr.OptionsForm = frm
        frm.Show()
    End Sub

    Private Sub cmdImportReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdImportReport.ItemClick
        ImportReport()
    End Sub

    Private Sub cmdExportReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdExportReport.ItemClick
        If rptDesigner.ActiveDesignPanel IsNot Nothing Then
            ' The report UID is read from the active MDI child's Tag; a Tag of -1 marks a report
            ' that has not been saved yet, so there are no rows to export.
            Dim reportUID As Integer = CInt(ActiveMdiChild?.Tag)
            If reportUID > -1 Then
                ExportReport(reportUID)
            Else
                MsgBox("You must save this report before exporting it.")
            End If
        End If
    End Sub

    Private Sub cmdNewReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdNewReport.ItemClick
        NewReport()
    End Sub

    Private Sub cmdSaveAs_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdSaveAs.ItemClick
        SaveCurrentReportAs()
    End Sub

    ''' <summary>
    ''' The root element records the export time and the user shown on the main form. If no header
    ''' row exists for the UID, no ReportHeader element is written, but the child groups are still
    ''' added.
    ''' </summary>
    Public Sub ExportReport(iReportUID As Integer)
        Dim xmlDoc As New XmlDocument()
        Dim xmlRoot As XmlElement = xmlDoc.CreateElement("PhoenixReport")
        xmlDoc.AppendChild(xmlRoot)

        xmlRoot.SetAttribute("ExportedOn", Now.ToString("yyyy-MM-dd HH:mm:ss"))
        xmlRoot.SetAttribute("ExportedBy", frmMain2.lblCurrentUser.Text)

        ' 1. REPORT_HEADER (main record)
        Using cmd As New SqlClient.SqlCommand("SELECT * FROM REPORT_HEADER WHERE UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iReportUID)
            Using reader = cmd.ExecuteReader()
                If reader.Read() Then
                    Dim headerElem = xmlDoc.CreateElement("ReportHeader")
                    ' Set of columns that should be output as CDATA
                    Dim cdataCols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
                        "SQL", "LAYOUT_XML"
                    }

                    ' Each header column becomes an element named after the column, except UID, so
                    ' the file carries no database key. A null column becomes an empty string. SQL
                    ' and LAYOUT_XML go into CDATA sections, so their markup and quotes stay
                    ' literal.
                    For iCol As Integer = 0 To reader.FieldCount - 1
                        Dim colName As String = reader.GetName(iCol)
                        If colName = "UID" Then Continue For
                        Dim colValue As String = If(reader.IsDBNull(iCol), "", reader(iCol).ToString())
                        Dim elem = xmlDoc.CreateElement(colName)
                        If cdataCols.Contains(colName) Then
                            elem.AppendChild(xmlDoc.CreateCDataSection(colValue))
                        Else
                            elem.InnerText = colValue
                        End If
                        headerElem.AppendChild(elem)
                    Next
                    xmlRoot.AppendChild(headerElem)
                End If
            End Using
        End Using

        ' 2. Child tables (ranges, options, views)
        Dim childTables As New List(Of Tuple(Of String, String, String, HashSet(Of String)))
        ' Each tuple: (SQLTableName, XmlGroupElement, XmlChildElement, HashSet of CDATA col names)
        childTables.Add(Tuple.Create("REPORT_RANGES", "ReportRanges", "Range",
                        New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"LOOKUP_SQL"}))
        childTables.Add(Tuple.Create("REPORT_OPTIONS", "ReportOptions", "Option",
                        New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"OPTION_ITEMS"}))
        childTables.Add(Tuple.Create("REPORT_VIEWS", "ReportViews", "View",
                        New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"VIEW_SQL", "VIEW_INSTRUCTIONS"}))

        ' Each table in the list gives one group element, written even when it has no rows, and
        ' each row gives one child element. For example, a REPORT_VIEWS row becomes a View element
        ' under ReportViews: its plain columns are attributes, and VIEW_SQL and VIEW_INSTRUCTIONS
        ' are nested CDATA elements.
        For Each tblInfo In childTables
            Dim sTable As String = tblInfo.Item1
            Dim xmlGroupElement As String = tblInfo.Item2
            Dim xmlChildElement As String = tblInfo.Item3
            Dim cdataCols As HashSet(Of String) = tblInfo.Item4

            Dim groupElem = xmlDoc.CreateElement(xmlGroupElement)

            ' The table name comes only from the fixed list above and is joined into the text; the
            ' report UID is passed as a parameter.
            Using cmd As New SqlClient.SqlCommand("SELECT * FROM " & sTable & " WHERE REPORT_UID=@UID ORDER BY " & GetOrderColumn(sTable), cnLocal)
                cmd.Parameters.AddWithValue("@UID", iReportUID)
                Using reader = cmd.ExecuteReader()
                    While reader.Read()
                        Dim childElem = xmlDoc.CreateElement(xmlChildElement)
                        For iCol As Integer = 0 To reader.FieldCount - 1
                            Dim colName As String = reader.GetName(iCol)
                            ' UID and REPORT_UID are dropped, so exported rows do not depend on
                            ' the source database's keys.
                            If colName = "UID" OrElse colName = "REPORT_UID" Then Continue For
                            Dim colValue As String = If(reader.IsDBNull(iCol), "", reader(iCol).ToString())
                            If cdataCols.Contains(colName) Then
                                Dim cdataElem = xmlDoc.CreateElement(colName)
                                cdataElem.AppendChild(xmlDoc.CreateCDataSection(colValue))
                                childElem.AppendChild(cdataElem)
                            Else
                                childElem.SetAttribute(colName, colValue)
                            End If
                        Next
                        groupElem.AppendChild(childElem)
                    End While
                End Using
            End Using

            xmlRoot.AppendChild(groupElem)
        Next

        ' 3. Save to file
        Using sfd As New SaveFileDialog()
            sfd.Filter = "Phoenix Report|*.pxhrpt"
            ' Suggests the header's Name as the file name; without a header element the suggestion
            ' is empty.
            sfd.FileName = xmlRoot.SelectSingleNode("//ReportHeader/Name")?.InnerText
            sfd.Title = "Export Report"
            If sfd.ShowDialog() = DialogResult.OK Then
                ' Writes to whatever path the dialog returns; cancelling discards the document
                ' without writing anything.
                xmlDoc.Save(sfd.FileName)
                MsgBox("Report exported successfully.", vbInformation, "Export Complete")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Maps each child table to the column its rows are sorted by, so rows keep their order in the
    ''' file. For example, REPORT_OPTIONS gives OPTION_ORDER; any table not listed falls back to
    ''' UID.
    ''' </summary>
    Private Function GetOrderColumn(sTable As String) As String
        ' Returns the name of the column used to order child tables for XML export
        Select Case sTable
            Case "REPORT_RANGES" : Return "RANGE_ORDER"
            Case "REPORT_OPTIONS" : Return "OPTION_ORDER"
            Case "REPORT_VIEWS" : Return "VIEW_ORDER"
            Case Else : Return "UID"
        End Select
    End Function

End Class
