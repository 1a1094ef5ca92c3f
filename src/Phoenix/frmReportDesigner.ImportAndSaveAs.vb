' Imports a Phoenix report file (XML) into REPORT_HEADER and its three child tables, saves an open
' report under a new name, deletes a stored report with its child rows, and keeps the designer's
' windows in step. ImportReport and CopyReportDependencies read column lists from
' INFORMATION_SCHEMA at run time, so their inserts follow whatever columns the tables currently
' have. Open reports are tracked in dicOpenReports keyed by UID, and each design MDI child's Tag
' holds that same UID; SaveCurrentReportAs and the delete handler update both together. After
' stored reports change, frmHomeTab.LoadReports refreshes the home list, and all SQL runs on the
' shared cnLocal connection.
Imports DevExpress.Spreadsheet.Commands
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraReports.UserDesigner
Imports System.IO
Partial Public Class frmReportDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Checks the file in stages and stops with a message at the first failure: the XML must load,
    ''' the root must be PhoenixReport, a ReportHeader element must exist, and it must have a
    ''' non-empty Name child.
    ''' </summary>
    Public Sub ImportReport()
        Using dlg As New OpenFileDialog()
            dlg.Filter = "Phoenix Report|*.pxhrpt"
            dlg.Title = "Import Report"
            If dlg.ShowDialog() <> DialogResult.OK Then Return

            Dim doc As New Xml.XmlDocument()
            Try
                doc.Load(dlg.FileName)
            Catch ex As Exception
                MsgBox("This file does not appear to be a valid Phoenix report file." & vbCrLf & ex.Message, , "Import Failed")
                Return
            End Try

            ' Load succeeded above, so DocumentElement is set here and only its name needs
            ' checking.
            If doc.DocumentElement.Name <> "PhoenixReport" Then
                MsgBox("This file does not appear to be a valid Phoenix report file.", , "Import Failed")
                Return
            End If

            ' The double slash searches the whole document, and the first ReportHeader found is
            ' used.
            Dim reportHeaderNode As Xml.XmlElement = TryCast(doc.SelectSingleNode("//ReportHeader"), Xml.XmlElement)
            If reportHeaderNode Is Nothing Then
                MsgBox("This file does not contain a valid report header.", , "Import Failed")
                Return
            End If

            ' The name must come from a Name child element; the null-conditional gives Nothing
            ' when it is absent, which the next check rejects.
            Dim reportName As String = reportHeaderNode.SelectSingleNode("Name")?.InnerText
            If String.IsNullOrEmpty(reportName) Then
                MsgBox("This file does not contain a valid report name.", , "Import Failed")
                Return
            End If

            ' Header columns are read in ordinal order with UID left out, because the database
            ' assigns that identity value.
            Dim dbColumns As New List(Of String)
            Using cmd As New SqlClient.SqlCommand("SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME='REPORT_HEADER' AND COLUMN_NAME NOT IN ('UID') ORDER BY ORDINAL_POSITION", cnLocal)
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    While rdr.Read()
                        dbColumns.Add(rdr("COLUMN_NAME").ToString())
                    End While
                End Using
            End Using

            ' Appends a counter until the name is free; for example, if "Sales" and "Sales (1)"
            ' both exist, the loop tries "Sales (1)" and then settles on "Sales (2)". baseName
            ' keeps the original name for the rename notice at the end.
            Dim baseName As String = reportName
            Dim renameCount As Integer = 1
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(1) FROM REPORT_HEADER WHERE Name=@Name", cnLocal)
                cmd.Parameters.AddWithValue("@Name", reportName)
                While Convert.ToInt32(cmd.ExecuteScalar()) > 0
                    reportName = baseName & " (" & renameCount & ")"
                    cmd.Parameters("@Name").Value = reportName
                    renameCount += 1
                End While
            End Using

            Dim newUID As Integer = -1
            Dim insertColumns As New List(Of String)
            Dim insertParams As New List(Of String)
            For Each col As String In dbColumns
                If col = "UID" Then Continue For
                insertColumns.Add(col)
                insertParams.Add("@" & col)
            Next
            ' SELECT @@IDENTITY in the same batch returns the new header's key, which
            ' ExecuteScalar reads below.
            Dim insertSQL As String = "INSERT INTO [REPORT_HEADER] (" & String.Join(",", insertColumns) & ") VALUES (" & String.Join(",", insertParams) & "); SELECT @@IDENTITY"

            Using cmd As New SqlClient.SqlCommand(insertSQL, cnLocal)
                For Each col As String In insertColumns
                    Dim sValue As String = ""
                    ' Name, type and audit columns always take fixed values, so an import is
                    ' recorded as an XML report created and modified now by the current user. The
                    ' column match is case-insensitive here, but the XML lookup below uses the
                    ' column name exactly as the database returns it.
                    Select Case col.ToUpper()
                        Case "NAME"
                            sValue = reportName
                        Case "REPORT_TYPE"
                            sValue = "XML"
                        Case "CREATED_ON", "MODIFIED_ON"
                            sValue = Now.ToString()
                        Case "CREATED_BY", "MODIFIED_BY"
                            sValue = frmMain2.lblCurrentUser.Text
                        Case Else
                            ' A value comes from a child element with the column's name, or else
                            ' from an attribute; GetAttribute returns an empty string when the
                            ' attribute is missing.
                            Dim xmlNode As Xml.XmlNode = reportHeaderNode.SelectSingleNode(col)
                            sValue = If(xmlNode IsNot Nothing, xmlNode.InnerText, reportHeaderNode.GetAttribute(col))
                    End Select
                    ' An empty string becomes DBNull, so a missing value and an empty element are
                    ' both stored as NULL.
                    cmd.Parameters.AddWithValue("@" & col, If(sValue <> "", CObj(sValue), DBNull.Value))
                Next
                Try
                    ' If the header insert fails, the method returns before any child rows are
                    ' written.
                    newUID = Convert.ToInt32(cmd.ExecuteScalar())
                Catch ex As Exception
                    MsgBox("Error importing report: " & ex.Message)
                    Return
                End Try
            End Using

            ' Pairs each child table with the XPath that selects its row elements in the file.
            Dim relatedTables As New List(Of Tuple(Of String, String, String))() From {
                Tuple.Create("REPORT_RANGES", "//ReportRanges/Range", "REPORT_RANGES"),
                Tuple.Create("REPORT_OPTIONS", "//ReportOptions/Option", "REPORT_OPTIONS"),
                Tuple.Create("REPORT_VIEWS", "//ReportViews/View", "REPORT_VIEWS")
            }

            For Each rel As Tuple(Of String, String, String) In relatedTables
                Dim tableName As String = rel.Item1
                Dim xpath As String = rel.Item2
                Dim xmlNodes As Xml.XmlNodeList = doc.SelectNodes(xpath)
                ' Tables with no rows in the file are skipped without querying their schema.
                If xmlNodes Is Nothing OrElse xmlNodes.Count = 0 Then Continue For

                Dim columnNames As New List(Of String)
                ' UID and REPORT_UID are left out of the column list; REPORT_UID is supplied as
                ' newUID so every imported row attaches to the new header.
                Using cmd As New SqlClient.SqlCommand("SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME=@TABLE AND COLUMN_NAME NOT IN ('UID','REPORT_UID') ORDER BY ORDINAL_POSITION", cnLocal)
                    cmd.Parameters.AddWithValue("@TABLE", tableName)
                    Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            columnNames.Add(rdr("COLUMN_NAME").ToString())
                        End While
                    End Using
                End Using

                ' An empty column list means the table has no insertable columns, so no insert is
                ' built.
                If columnNames.Count = 0 Then Continue For

                Dim colList As String = String.Join(",", columnNames)
                Dim paramList As String = String.Join(",", columnNames.Select(Function(c) "@" & c))
                Dim rowInsertSql As String = "INSERT INTO " & tableName & " (REPORT_UID," & colList & ") VALUES (@REPORT_UID," & paramList & ")"

                For Each xmlRow As Xml.XmlElement In xmlNodes
                    ' A new command is built for each row because parameters are added per row.
                    Using cmd As New SqlClient.SqlCommand(rowInsertSql, cnLocal)
                        cmd.Parameters.AddWithValue("@REPORT_UID", newUID)
                        For Each col As String In columnNames
                            Dim xmlNode As Xml.XmlNode = xmlRow.SelectSingleNode(col)
                            Dim sValue As String = If(xmlNode IsNot Nothing, xmlNode.InnerText, xmlRow.GetAttribute(col))
                            cmd.Parameters.AddWithValue("@" & col, If(sValue <> "", CObj(sValue), DBNull.Value))
                        Next
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            ' A failed row shows a message and the loop continues, so the header
                            ' and the other rows stay in the database.
                            MsgBox("Error importing row from " & tableName & ": " & ex.Message)
                        End Try
                    End Using
                Next
            Next

            frmHomeTab.LoadReports()

            ' The names differ only when the rename loop ran at least once.
            If reportName <> baseName Then
                MsgBox("A report named '" & baseName & "' already existed. The imported report was saved as '" & reportName & "'.", MsgBoxStyle.Information, "Name Conflict Resolved")
            End If

            If MsgBox("Report imported successfully. Would you like to open it?", MsgBoxStyle.YesNo, "Import Complete") = MsgBoxResult.Yes Then
                LoadReport(newUID)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Finds the session through the UID stored in the active MDI child's Tag. When the session's
    ''' options form is open, saving goes through that form, and child rows are then copied from the
    ''' original UID to whatever session.ReportUID holds afterwards. Otherwise a header is inserted
    ''' here and the session is moved to the new UID.
    ''' </summary>
    Public Sub SaveCurrentReportAs()
        Dim iCurrentUID As Integer = CInt(Me.ActiveMdiChild?.Tag)
        Dim session As OpenReportSession = dicOpenReports(iCurrentUID)

        Dim sNewName As String = InputBox("Enter a name for the new report:", "Save Report As", session.Report.DisplayName)
        ' InputBox returns an empty string on Cancel, so both Cancel and a blank name stop here.
        If sNewName.Trim() = "" Then Return

        ' The layout is serialized before either path, so both save the report as it is currently
        ' held in the designer.
        Dim sXml As String = SerializeReportToXML(session.Report)

        If session.OptionsForm IsNot Nothing AndAlso Not session.OptionsForm.IsDisposed Then
            session.OptionsForm.txtReportName.Text = sNewName
            session.OptionsForm.SaveReportAs(sXml, sNewName)
            CopyReportDependencies(iCurrentUID, session.ReportUID)
        Else
            ' This path writes a header with fixed values: type XML, empty Availability and empty
            ' SQL.
            Dim sInsert As String = "INSERT INTO [REPORT_HEADER] ([Name],[Report_Type],[Availability],[LAYOUT_XML],[SQL],[Created_On],[Created_By],[Modified_On],[Modified_By]) "
            sInsert &= "VALUES (@Name,'XML','',@XML,'',@Created_On,@Created_By,@Modified_On,@Modified_By); SELECT @@IDENTITY"
            Using cmd As New SqlClient.SqlCommand(sInsert, cnLocal)
                cmd.Parameters.AddWithValue("@Name", sNewName)
                cmd.Parameters.AddWithValue("@XML", sXml)
                cmd.Parameters.AddWithValue("@Created_On", Now)
                cmd.Parameters.AddWithValue("@Created_By", frmMain2.lblCurrentUser.Text)
                cmd.Parameters.AddWithValue("@Modified_On", Now)
                cmd.Parameters.AddWithValue("@Modified_By", frmMain2.lblCurrentUser.Text)
                Try
                    ' Child rows are copied and the session is moved only after the header insert
                    ' succeeds. The report Tag, MDI Tag, dictionary key and ReportUID all change
                    ' to the new UID, so the open tab now edits the copy; the new key is added
                    ' before the old one is removed.
                    Dim iNewUID As Integer = Convert.ToInt32(cmd.ExecuteScalar())
                    CopyReportDependencies(iCurrentUID, iNewUID)
                    session.Report.Tag = iNewUID
                    Me.ActiveMdiChild.Tag = iNewUID
                    dicOpenReports(iNewUID) = session
                    dicOpenReports.Remove(iCurrentUID)
                    session.ReportUID = iNewUID
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Return
                End Try
            End Using
        End If

        frmHomeTab.LoadReports()
    End Sub

    ''' <summary>
    ''' For each child table, one INSERT ... SELECT copies the source report's rows inside the
    ''' database and replaces REPORT_UID with the destination UID. Each table has its own Try, so a
    ''' failure shows a message and the remaining tables are still copied.
    ''' </summary>
    Private Sub CopyReportDependencies(iSourceUID As Integer, iDestUID As Integer)
        Dim aRelated() As String = {"REPORT_RANGES", "REPORT_OPTIONS", "REPORT_VIEWS"}
        For Each sTable In aRelated
            Try
                Dim aColNames As New List(Of String)
                Using cmd As New SqlClient.SqlCommand("SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME=@TABLE AND COLUMN_NAME NOT IN ('UID','REPORT_UID') ORDER BY ORDINAL_POSITION", cnLocal)
                    cmd.Parameters.AddWithValue("@TABLE", sTable)
                    Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            aColNames.Add(rdr("COLUMN_NAME").ToString())
                        End While
                    End Using
                End Using
                If aColNames.Count = 0 Then Continue For
                Dim sColList As String = String.Join(",", aColNames)
                Dim sInsert As String = "INSERT INTO " & sTable & " (REPORT_UID," & sColList & ") SELECT @DEST_UID," & sColList & " FROM " & sTable & " WHERE REPORT_UID=@SOURCE_UID"
                Using cmd As New SqlClient.SqlCommand(sInsert, cnLocal)
                    cmd.Parameters.AddWithValue("@DEST_UID", iDestUID)
                    cmd.Parameters.AddWithValue("@SOURCE_UID", iSourceUID)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                MsgBox("Error copying " & sTable & ": " & ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Takes the UID and name from the focused row of the home grid. The confirm box defaults to
    ''' Cancel, and any answer other than Yes stops the delete.
    ''' </summary>
    Private Sub cmdDeleteReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDeleteReport.ItemClick
        If Me.frmHomeTab.viewReports.SelectedRowsCount = 0 Then
            MsgBox("Please select a report to delete.", , "No Report Selected")
            Return
        End If

        Dim iUID As Integer = CInt(Me.frmHomeTab.viewReports.GetFocusedRowCellValue("UID"))
        Dim sName As String = Me.frmHomeTab.viewReports.GetFocusedRowCellValue("Name").ToString()

        If MsgBox("Are you sure you want to permanently delete '" & sName & "'? This cannot be undone.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Confirm Delete") <> MsgBoxResult.Yes Then Return

        ' The options form and design tab for this UID are closed and the session removed before
        ' the rows are deleted.
        If dicOpenReports.ContainsKey(iUID) Then
            Dim session As OpenReportSession = dicOpenReports(iUID)
            If session.OptionsForm IsNot Nothing AndAlso Not session.OptionsForm.IsDisposed Then
                session.OptionsForm.Close()
            End If
            For Each frm As Form In Me.MdiChildren
                ' Forms with no Tag are skipped; the others are expected to hold an integer UID,
                ' and the loop stops at the first match.
                If frm.Tag IsNot Nothing AndAlso CInt(frm.Tag) = iUID Then
                    frm.Close()
                    Exit For
                End If
            Next
            dicOpenReports.Remove(iUID)
        End If

        ' Ranges, options and views are deleted before the header. If deleting the header then
        ' fails, those rows are already gone.
        Using cmd As New SqlClient.SqlCommand("DELETE FROM REPORT_RANGES WHERE REPORT_UID=@UID; DELETE FROM REPORT_OPTIONS WHERE REPORT_UID=@UID; DELETE FROM REPORT_VIEWS WHERE REPORT_UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iUID)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Error deleting report ranges: " & ex.Message)
                Return
            End Try
        End Using

        ' The header delete runs only if all three child deletes above succeeded.
        Using cmd As New SqlClient.SqlCommand("DELETE FROM REPORT_HEADER WHERE UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iUID)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Error deleting report: " & ex.Message)
                Return
            End Try
        End Using

        Me.frmHomeTab.LoadReports()
    End Sub

    ''' <summary>
    ''' Asks about each open session whose options form reports unsaved changes. Yes saves with an
    ''' empty string argument, No moves on to the next session, and Cancel stops the close without
    ''' asking about the sessions after it.
    ''' </summary>
    Private Sub frmReportDesigner_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        For Each kvp As KeyValuePair(Of Integer, OpenReportSession) In dicOpenReports
            If kvp.Value.OptionsForm IsNot Nothing AndAlso Not kvp.Value.OptionsForm.IsDisposed Then
                If kvp.Value.OptionsForm.HasUnsavedChanges Then
                    Select Case MsgBox("Report '" & kvp.Value.Report.DisplayName & "' has unsaved changes. Save before closing?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Unsaved Changes")
                        Case MsgBoxResult.Yes
                            kvp.Value.OptionsForm.SaveReport("")
                        Case MsgBoxResult.Cancel
                            e.Cancel = True
                            Return
                        Case MsgBoxResult.No
                    End Select
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The designer dock panels and toolbox are shown only for design tabs and hidden when the home
    ''' or options form is active. The early returns skip the update when there is no active child
    ''' or the form or its panels are already disposed.
    ''' </summary>
    Private Sub frmReportDesigner_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        If Me.ActiveMdiChild Is Nothing Then Return
        If Me.IsDisposed Then Return
        If Me.FieldListDockPanel1 Is Nothing OrElse Me.FieldListDockPanel1.IsDisposed Then Return
        Dim bShowDocks As Boolean = Not TypeOf Me.ActiveMdiChild Is frmReportHome _
                                 AndAlso Not TypeOf Me.ActiveMdiChild Is frmReportOptions
        Dim vis As Object = If(bShowDocks, DockVisibility.Visible, DockVisibility.Hidden)
        ' vis is typed Object, so it is converted to Integer before being cast back to
        ' DockVisibility.
        Me.FieldListDockPanel1.Visibility = CType(CInt(vis), DockVisibility)
        Me.ReportExplorerDockPanel1.Visibility = CType(CInt(vis), DockVisibility)
        Me.PropertyGridDockPanel1.Visibility = CType(CInt(vis), DockVisibility)
        Me.GroupAndSortDockPanel1.Visibility = CType(CInt(vis), DockVisibility)
        Me.ErrorListDockPanel1.Visibility = CType(CInt(vis), DockVisibility)
        Me.ReportGalleryDockPanel1.Visibility = CType(CInt(vis), DockVisibility)
        If _toolBoxPanel IsNot Nothing Then _toolBoxPanel.Visible = bShowDocks
    End Sub

    ''' <summary>
    ''' Sets the caption from the name; for example, "Sales" becomes "Sales - Design". Invalidate
    ''' and Update make the tab strip redraw at once. The dictionary indexer throws if iUID is not
    ''' an open report.
    ''' </summary>
    Public Sub UpdateDesignTabCaption(iUID As Integer, sName As String)
        Dim oDesignTab As Form = dicOpenReports(iUID).DesignTab
        If oDesignTab Is Nothing OrElse oDesignTab.IsDisposed Then Return
        oDesignTab.Text = sName & " - Design"
        Me.rptDesigner.XtraTabbedMdiManager.Invalidate()
        Me.rptDesigner.XtraTabbedMdiManager.Update()
    End Sub

End Class

''' <summary>
''' One record per open report, stored in dicOpenReports; after Save As, ReportUID is changed to
''' match the dictionary key.
''' </summary>
Public Class OpenReportSession
    Public ReportUID As Integer
    Public Report As DevExpress.XtraReports.UI.XtraReport
    Public OptionsForm As frmReportOptions
    Public DesignTab As Form
End Class
