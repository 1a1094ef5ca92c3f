' Builds and previews superbills for one appointment date. On load it fills the report, patient,
' provider, resource and appointment-type pickers from the database, then enables a one-shot timer
' whose tick runs LoadReport. LoadReport reads the chosen report's layout XML and SQL template
' from REPORT_HEADER, appends filter conditions built from the current selections, runs the query
' and binds the rows to a single reused XtraReport shown in docViewer. Filter-change handlers
' enable the timer rather than call LoadReport, and blnLoading keeps them quiet while code fills
' the controls. The patient grid both narrows the query and is refilled from each result, and the
' watermark choice is saved per user in USER_SETTINGS.
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraReports.UI

Public Class frmPrintSuperbills
    Private frmPassedIn As Form
    ''' <summary>
    ''' Report UID requested by the caller; -1 means none, so Load falls back to SelectReport to
    ''' pick the default.
    ''' </summary>
    Private iReportUID As Integer = -1
    Private dtpAppointmentDatePassedIn As Date = Today
    Private sPTIDsPassedIn As String = ""
    Private sResourcesPassedIn As String = ""
    Private sSQLWhere As String
    ''' <summary>
    ''' Kept parallel to cboReport.Items: both are filled in the same loop, so an index into one
    ''' gives the matching entry in the other, and this is how a report name maps back to its UID.
    ''' </summary>
    Private lstReportUIDs As List(Of Integer)
    Private tblProviders, tblResources, tblPatients As DataTable
    ''' <summary>
    ''' One report object is reused for every load; its Tag holds the UID of the report last loaded,
    ''' which the watermark handler checks before saving.
    ''' </summary>
    Private rptCurrent As New DevExpress.XtraReports.UI.XtraReport
    Private blnLoading As Boolean = False  'helps prevent the updating of database while loading
    ''' <summary>
    ''' Only stores the arguments; the Load handler uses them once the controls exist. sResources
    ''' and sPatientIDs are comma-separated lists, and an empty string means no preset.
    ''' </summary>
    Public Sub New(dtpAppointmentDate As Date, Optional iReportUIDToRun As Integer = -1, Optional sResources As String = "", Optional sPatientIDs As String = "", Optional frmCalling As Form = Nothing)
        ' This call is required by the designer.
        InitializeComponent()
        dtpAppointmentDatePassedIn = dtpAppointmentDate
        iReportUID = iReportUIDToRun
        sResourcesPassedIn = sResources
        sPTIDsPassedIn = sPatientIDs
        frmPassedIn = frmCalling
    End Sub

    Private Sub frmPrintSuperbills_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim inclWatermark As Boolean = True
        blnLoading = True 'turn on the loading variable to prevent the program from entering updates
        lstReportUIDs = New List(Of Integer)
        ' The watermark defaults to included and is turned off only when a numeric INT_VALUE of 0
        ' is stored for the current user; no row keeps the default.
        Using cmd As New SqlCommand("SELECT INT_VALUE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA='SUPERBILLS' AND SELECTION = 'WATERMARK'", cnLocal)
            cmd.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            Try
                Using reader As SqlDataReader = cmd.ExecuteReader()
                    While reader.Read
                        If IsNumeric(reader(0)) Then
                            If reader(0) = 0 Then 'set the Watermark as excluded
                                inclWatermark = False
                            End If
                        End If
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Set while blnLoading is True, so the CheckedChanged handler does not write the value
        ' straight back to the database.
        ckIncludeWatermark.Checked = inclWatermark

        Using cmd As New SqlCommand("SELECT UID, NAME FROM REPORT_HEADER WHERE Availability='Superbills' ORDER BY NAME", cnLocal)
            Try
                Using reader As SqlDataReader = cmd.ExecuteReader()
                    While reader.Read
                        lstReportUIDs.Add(reader(0))
                        cboReport.Items.Add(reader(1).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' A passed-in UID is turned into its display text through the parallel list; otherwise the
        ' default is looked up. Either path changes lciReport, but the change handler does nothing
        ' yet because blnLoading is True.
        If iReportUID > -1 Then
            lciReport.EditValue = cboReport.Items(lstReportUIDs.IndexOf(iReportUID))
        Else
            SelectReport()
        End If

        tblPatients = New DataTable
        ' FULL_NAME is built as "LName, FName Middle", with a missing middle name treated as
        ' empty, and is what the search lookup shows; UID is the value it returns.
        Using cmd As New SqlCommand("SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[NICKNAME],[DOB],[ADDRESS],[ADDRESS2],[CITY],[STATE],[ZIP], CASE SEX WHEN 1 then 'Male' When 0 then 'Female' ELSE 'Unknown' end as Gender, [LName] + ', ' + [Fname] + ' ' + ISNULL([Middle], '') as FULL_NAME, UID FROM [PATIENT] ORDER BY QCODE", cnLocal)
            Try
                Using reader As SqlDataReader = cmd.ExecuteReader()
                    tblPatients.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        sluPatient.Properties.DataSource = tblPatients
        sluPatient.Properties.DisplayMember = "FULL_NAME"
        sluPatient.Properties.ValueMember = "UID"
        sluPatient.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup

        tblProviders = New DataTable("PROVIDERS")
        cboProviders.Items.Clear()
        Using cmd As New SqlCommand("SELECT UID, FULL_NAME FROM PROVIDER WHERE INACTIVE IS NULL OR INACTIVE = 0 ORDER BY QCODE", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    tblProviders.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        cboProviders.ValueMember = "UID"
        cboProviders.DisplayMember = "FULL_NAME"
        cboProviders.DataSource = tblProviders
        ' Every provider starts checked, so LoadReport sees the checked count equal to the item
        ' count and adds no provider condition until the user unchecks one.
        For Each item As CheckedListBoxItem In cboProviders.GetItems
            item.CheckState = CheckState.Checked
        Next
        ' LoadReport later splits this edit value at commas to get the provider UIDs.
        barProviders.EditValue = cboProviders.GetCheckedItems

        tblResources = New DataTable("RESOURCES")
        Using cmd As New SqlCommand("SELECT UID, RESOURCE_NAME FROM RESOURCES WHERE INACTIVE IS NULL OR INACTIVE = 0", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    tblResources.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using
        cboResources.ValueMember = "UID"
        cboResources.DisplayMember = "RESOURCE_NAME"
        cboResources.DataSource = tblResources
        For Each it As CheckedListBoxItem In cboResources.GetItems
            it.CheckState = CheckState.Checked
        Next
        ' A resource list passed by the caller replaces the all-checked selection, even though
        ' each item in the dropdown is still checked.
        If sResourcesPassedIn = "" Then
            barResources.EditValue = cboResources.GetCheckedItems
        Else
            barResources.EditValue = sResourcesPassedIn
        End If

        Dim drApptTypes As DataGridViewRow
        ' Rows 0 and 1 are fixed: "All" with UID -99 and "{None Selected}" with UID -1. Real types
        ' follow from row 2, and LoadReport and the click handler rely on this layout.
        flxApptTypes.Rows.Clear()
        drApptTypes = New DataGridViewRow
        drApptTypes.CreateCells(flxApptTypes)
        drApptTypes.Cells(colApptTypeSelect.Index).Value = True
        drApptTypes.Cells(colApptTypeUID.Index).Value = -99
        drApptTypes.Cells(colApptTypeName.Index).Value = "All"
        flxApptTypes.Rows.AddRange(drApptTypes)
        drApptTypes = New DataGridViewRow
        drApptTypes.CreateCells(flxApptTypes)
        drApptTypes.Cells(colApptTypeSelect.Index).Value = True
        drApptTypes.Cells(colApptTypeUID.Index).Value = -1
        drApptTypes.Cells(colApptTypeName.Index).Value = "{None Selected}"
        flxApptTypes.Rows.AddRange(drApptTypes)
        ' Each appointment type starts checked, matching the checked "All" row.
        Using cmd As New SqlCommand("SELECT UID, DisplayName FROM APPOINTMENT_TYPES", cnLocal)
            Try
                Using drTypes As SqlDataReader = cmd.ExecuteReader()
                    Do While drTypes.Read
                        drApptTypes = New DataGridViewRow
                        drApptTypes.CreateCells(flxApptTypes)
                        drApptTypes.Cells(colApptTypeSelect.Index).Value = True
                        drApptTypes.Cells(colApptTypeUID.Index).Value = drTypes("UID")
                        drApptTypes.Cells(colApptTypeName.Index).Value = drTypes("DisplayName").ToString
                        flxApptTypes.Rows.AddRange(drApptTypes)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using

        barApptDate.EditValue = dtpAppointmentDatePassedIn
        Dim drPatient As DataGridViewRow
        ' Preset patient IDs become numbered parameters. For "12, 15" the names are
        ' "@PTID0,@PTID1"; Substring(1) drops the leading comma, and each value is trimmed, giving
        ' "12" and "15".
        If sPTIDsPassedIn <> "" Then
            Dim sPTParams As String = ""
            Dim strPTIDs As String() = sPTIDsPassedIn.Split(","c)
            For iPT As Integer = 0 To UBound(strPTIDs)
                sPTParams = sPTParams & ",@PTID" & iPT
            Next
            Using cmd As New SqlCommand("SELECT UID, CONCAT([LNAME], ', ', [FNAME], ' ', [MIDDLE]) AS PATIENT_NAME FROM PATIENT WHERE UID IN (" & sPTParams.Substring(1) & ")", cnLocal)
                For iPT As Integer = 0 To UBound(strPTIDs)
                    cmd.Parameters.AddWithValue("@PTID" & iPT, strPTIDs(iPT).Trim)
                Next
                Try
                    Using drData As SqlDataReader = cmd.ExecuteReader()
                        Do While drData.Read
                            drPatient = New DataGridViewRow
                            drPatient.CreateCells(flxPatients)
                            drPatient.Cells(colPTID.Index).Value = drData("UID")
                            drPatient.Cells(colPTName.Index).Value = drData("PATIENT_NAME").ToString
                            flxPatients.Rows.AddRange(drPatient)
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End Using
        End If

        ' The flag is cleared before the timer is enabled, so the first report load runs with the
        ' handlers live again.
        blnLoading = False 'done loading
        tmrLoadReport.Enabled = True
    End Sub
    Private Sub SelectReport()
        'determine if there is a default report
        Dim RptUID As Integer = -1
        ' If several rows come back, the last numeric one wins.
        Using cmd As New SqlCommand("SELECT SUPERBILL FROM PREFERENCES", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    Do While dr.Read
                        If IsNumeric(dr(0)) Then
                            RptUID = dr(0)
                        End If
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using
        ' The stored default is used only if it is one of the reports loaded for superbills;
        ' otherwise the first report in name order is picked, and with no reports nothing is
        ' selected.
        If RptUID > -1 And lstReportUIDs.Contains(RptUID) Then
            lciReport.EditValue = cboReport.Items(lstReportUIDs.IndexOf(RptUID))
        Else
            'select the first available report
            If lstReportUIDs.Count > 0 Then lciReport.EditValue = cboReport.Items(0)
        End If


    End Sub
    ''' <summary>
    ''' Builds and shows the current superbill. The report is found by the index of the selected
    ''' name, its header gives the layout and SQL template, and conditions for resources, providers,
    ''' appointment types, patients and the date are appended as parameters. The result is bound to
    ''' rptCurrent and shown, or the "nothing to print" label appears when no rows return.
    ''' </summary>
    Private Sub LoadReport()
        Dim sReportXMLLayout As String = ""
        Dim sSQLText As String = ""
        Dim sWhereClause As String = ""
        Dim sPTIDs As String
        Dim lstParams As New List(Of SqlParameter)
        Dim dtpAppointmentDate As Date = barApptDate.EditValue
        Dim dtRpt As New DataTable("REPORT_DATA")
        Dim index As Integer = cboReport.Items.IndexOf(lciReport.EditValue)
        ' With no report selected the viewer and label are left as they are.
        If index < 0 Then Exit Sub
        Dim iRptUID As Integer = lstReportUIDs(index)
        lblThereIsNothingToPrint.Visible = False
        ' The old document is cleared first, so it is not left on screen when the new query
        ' returns no rows.
        docViewer.DocumentSource = Nothing

        rptCurrent.Tag = -1
        Using cmdCurrent As New SqlCommand("SELECT * FROM REPORT_HEADER WHERE UID=@UID", cnLocal)
            cmdCurrent.Parameters.AddWithValue("@UID", iRptUID)
            Try
                Using drReports As SqlDataReader = cmdCurrent.ExecuteReader()
                    While drReports.Read
                        ' The layout and SQL are taken only when the first column of the header
                        ' row is not null; otherwise both stay empty and that step is skipped.
                        If Not IsDBNull(drReports(0)) Then
                            sReportXMLLayout = drReports("LAYOUT_XML").ToString
                            sSQLText = drReports("SQL").ToString
                        End If
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using
        rptCurrent.Tag = iRptUID

        If sReportXMLLayout <> "" Then
            ' The XML is written to a fixed file under the common application data folder and
            ' loaded from there; any earlier copy is deleted first so only this report's layout is
            ' read.
            Dim sFile As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\SELRABEX\Phoenix\ViewSuperbill.xml"
            If System.IO.File.Exists(sFile) Then
                System.IO.File.Delete(sFile)
            End If
            System.IO.File.WriteAllText(sFile, sReportXMLLayout)
            DevExpress.Utils.DeserializationSettings.InvokeTrusted(
               Sub()
                   rptCurrent.LoadLayoutFromXml(sFile)
               End Sub)
        End If

        If sSQLText <> "" Then
            'The standard where clause items are appended to the main sql.
            'The where clause items are considered automatic and the template usually doesn't contain them.
            'So any time new fields are used in the where clause they must be added to this method.
            If cboResources.Items.Count > cboResources.Items.GetCheckedValues.Count And cboResources.Items.Count > 0 Then 'not all resources are checked
                Dim sResources As String = ""
                Dim strResource As String() = barResources.EditValue.ToString.Split(",")
                For index = 0 To UBound(strResource)
                    ' The pattern looks for the resource between pipes, as in '%|value|%', inside
                    ' the RESOURCES column; the pipes are in the parameter's value, since InsertWhereClause
                    ' splits the where clause at "|". The conditions are joined with OR. Substring(3)
                    ' drops the leading " OR", so " OR (a) OR (b)" becomes " (a) OR (b)".
                    sResources = sResources & " OR ([APPOINTMENTS].[RESOURCES] LIKE @RES" & index & ")" 'determines if the resource is in the list
                    lstParams.Add(New SqlParameter("@RES" & index, "%|" & strResource(index).Trim & "|%"))
                Next
                If sResources.Length > 3 Then
                    sWhereClause = sWhereClause & " AND (" & sResources.Substring(3) & ")"
                End If
            End If
            If cboProviders.Items.Count > cboProviders.Items.GetCheckedValues.Count Then
                Dim sProviders As String = ""
                ' Providers are filtered only when some are unchecked; each UID becomes @PROV0,
                ' @PROV1 and so on, joined into an IN list.
                Dim strProvider As String() = Convert.ToString(barProviders.EditValue).Split(","c)
                For iProvider As Integer = 0 To UBound(strProvider)
                    sProviders = sProviders & ",@PROV" & iProvider
                    lstParams.Add(New SqlParameter("@PROV" & iProvider, strProvider(iProvider).Trim))
                Next
                sWhereClause = sWhereClause & " AND ([APPOINTMENTS].[PROVIDER] IN (" & sProviders.Substring(1) & "))"
            End If

            ' More than two rows means at least one real type besides the fixed "All" and "{None
            ' Selected}" rows. A checked "All" row adds no condition.
            If flxApptTypes.RowCount > 2 Then
                If Not flxApptTypes.Rows(0).Cells(colApptTypeSelect.Index).Value = True Then
                    'build the string
                    Dim sApptTypeUIDs As String = ""
                    ' Parameter names use the grid row index. With "All" unchecked and rows 1 and
                    ' 3 checked, the list is "@APPTTYPE1,@APPTTYPE3", so "{None Selected}" passes
                    ' its UID of -1. If no row is checked, no type condition is added.
                    For rowApptTypes As Integer = 1 To flxApptTypes.RowCount - 1
                        If flxApptTypes.Rows(rowApptTypes).Cells(colApptTypeSelect.Index).Value = True Then
                            sApptTypeUIDs = sApptTypeUIDs & ",@APPTTYPE" & rowApptTypes
                            lstParams.Add(New SqlParameter("@APPTTYPE" & rowApptTypes, flxApptTypes.Rows(rowApptTypes).Cells(colApptTypeUID.Index).Value))
                        End If
                    Next
                    If sApptTypeUIDs.Length > 1 Then
                        sApptTypeUIDs = sApptTypeUIDs.Substring(1)
                        sWhereClause = sWhereClause & " AND ([APPOINTMENTS].[APPT_TYPE] IN (" & sApptTypeUIDs & "))"
                    End If

                End If
            End If
            ' Each row in the patient grid, whether passed in, added by search or refilled from a
            ' previous result, adds one parameter, so three rows give "@PTID0,@PTID1,@PTID2".
            If flxPatients.RowCount > 0 Then
                sPTIDs = ""
                Dim iPT As Integer = 0
                For Each drpatients As DataGridViewRow In flxPatients.Rows
                    sPTIDs = sPTIDs & ",@PTID" & iPT
                    lstParams.Add(New SqlParameter("@PTID" & iPT, drpatients.Cells(colPTID.Index).Value))
                    iPT += 1
                Next
                If sPTIDs.Length > 0 Then _
                    sWhereClause = sWhereClause & " AND ([APPOINTMENTS].[PTID] IN (" & sPTIDs.Substring(1) & "))"

            End If

            ' The lower bound is inclusive and the upper bound exclusive. For a chosen value of day D
            ' at 00:00, the filter is D 00:00 <= APPT_START < D+1 00:00.
            sWhereClause = sWhereClause & " AND ([APPOINTMENTS].[APPT_START] >= @APPTFROM AND [APPOINTMENTS].[APPT_START] < @APPTTO)"
            lstParams.Add(New SqlParameter("@APPTFROM", dtpAppointmentDate))
            lstParams.Add(New SqlParameter("@APPTTO", dtpAppointmentDate.AddDays(1)))
            ' The whole template is upper-cased, string literals in it included, before the where
            ' clause is inserted.
            sSQLText = sSQLText.ToUpper
            sSQLText = InsertWhereClause(sSQLText, sWhereClause)

            Using cmd As New SqlCommand(sSQLText, cnLocal)
                cmd.Parameters.AddRange(lstParams.ToArray())
                Try
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        dtRpt.Load(dr)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End Using
            ' Assigned even when the query failed and the table is empty, so the report never
            ' keeps the previous report's rows.
            rptCurrent.DataSource = dtRpt

        End If
        If dtRpt.Rows.Count > 0 Then
            ' The patient grid is refilled with one row per report row. A patient with several
            ' appointments is listed more than once. From then on, the next load is limited to
            ' these patients, until a date, provider, resource or type change clears the grid.
            If dtRpt.Columns.Contains("PTID") And dtRpt.Columns.Contains("PATIENT_NAME") Then
                ' Set so that no guarded handler queues another load while the grid is rebuilt.
                blnLoading = True
                flxPatients.Rows.Clear()
                For Each drData As DataRow In dtRpt.Rows
                    Dim dr As New DataGridViewRow
                    dr.CreateCells(flxPatients)
                    dr.Cells(colPTID.Index).Value = drData("PTID")
                    dr.Cells(colPTName.Index).Value = drData("PATIENT_NAME").ToString
                    flxPatients.Rows.AddRange(dr)
                Next
                blnLoading = False
            End If

            rptCurrent.ReportPrintOptions.DetailCount = 6
            docViewer.DocumentSource = rptCurrent

            ' A transparency of 0 shows the first watermark fully and 255 hides it, and only the
            ' first watermark is changed.
            If ckIncludeWatermark.Checked Then
                If rptCurrent.Watermarks.Count > 0 Then _
                    rptCurrent.Watermarks(0).ImageTransparency = 0
            Else
                If rptCurrent.Watermarks.Count > 0 Then _
                    rptCurrent.Watermarks(0).ImageTransparency = 255

            End If
            ' The document is built again after the watermark is set, so the preview reflects the
            ' current choice.
            rptCurrent.CreateDocument(True)
        Else
            lblThereIsNothingToPrint.Visible = True
        End If

        ' Runs on both paths, so the title follows the selected report and date even when nothing
        ' is printed.
        GenerateFormTitle()
    End Sub

    Private Sub tmrLoadReport_Tick(sender As Object, e As EventArgs) Handles tmrLoadReport.Tick
        ' The timer is a one-shot: it turns itself off before loading, so several changes made
        ' before a tick lead to one load.
        tmrLoadReport.Enabled = False
        Call LoadReport()
    End Sub

    Private Sub cmdPrintClaim_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdPrintClaim.ItemClick
        rptCurrent.PrintDialog()

    End Sub

    Private Sub cmdQuickPrint_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdQuickPrint.ItemClick
        rptCurrent.Print()
    End Sub

    Private Sub cmdLast_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdLast.ItemClick
        docViewer.SelectLastPage()
    End Sub

    Private Sub cmdFirst_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdFirst.ItemClick
        docViewer.SelectFirstPage()
    End Sub
    Private Sub cmdPrev_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdPrev.ItemClick
        docViewer.SelectPrevPage()
    End Sub

    Private Sub cmdNext_ItemClick(sender As Object, e As ItemClickEventArgs) Handles cmdNext.ItemClick
        docViewer.SelectNextPage()
    End Sub

    ''' <summary>
    ''' Changing the report keeps the patient grid, so the new report is run for the same patients.
    ''' </summary>
    Private Sub barcboReport_EditValueChanged(sender As Object, e As EventArgs) Handles lciReport.EditValueChanged
        If blnLoading = False Then tmrLoadReport.Enabled = True
    End Sub

    Private Sub GenerateFormTitle()
        'this does not need a check for blnLoading since it should work on all changes
        Dim sFormTitle As String = "Superbills - "
        ' For report "Standard" the title reads "Superbills - (Standard) " followed by the date.
        sFormTitle = sFormTitle & "(" & lciReport.EditValue & ") "
        sFormTitle = sFormTitle & barApptDate.EditValue
        Text = sFormTitle
    End Sub

    Private Sub barOptClaimType_EditValueChanged(sender As Object, e As EventArgs)
        If blnLoading = False Then
            SelectReport()
            tmrLoadReport.Enabled = True
        End If
    End Sub

    Private Sub lciResources_EditValueChanged(sender As Object, e As EventArgs) Handles barResources.EditValueChanged
        ' Clearing the patient grid drops the patient filter, so the next load lists every patient
        ' matching the new resources and refills the grid from the result.
        If blnLoading = False Then flxPatients.Rows.Clear() : tmrLoadReport.Enabled = True
    End Sub

    Private Sub barApptDate_EditValueChanged(sender As Object, e As EventArgs) Handles barApptDate.EditValueChanged
        ' A new date clears the patient grid for the same reason, since the listed patients came
        ' from the old date's appointments.
        If blnLoading = False Then flxPatients.Rows.Clear() : tmrLoadReport.Enabled = True
    End Sub

    Private Sub lstReasonCodes_ItemCheck(sender As Object, e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs)
        If blnLoading = False Then tmrLoadReport.Enabled = True

    End Sub

    Private Sub lstProviders_ItemCheck(sender As Object, e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs)
        If blnLoading = False Then tmrLoadReport.Enabled = True

    End Sub

    Private Sub lstPatients_ItemCheck(sender As Object, e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs)
        If blnLoading = False Then tmrLoadReport.Enabled = True
    End Sub

    Private Sub sluPatient_EditValueChanged(sender As Object, e As EventArgs) Handles sluPatient.EditValueChanged
        ' Resetting EditValue to -1 further down raises this handler again, and this check makes
        ' that second call do nothing.
        If sluPatient.EditValue > -1 Then
            ' A patient already in the grid is not added twice; the lookup is only reset.
            If flxPatients.RowCount > 0 Then
                For i As Integer = 0 To flxPatients.RowCount - 1
                    If flxPatients.Rows(i).Cells(colPTID.Index).Value = sluPatient.EditValue Then
                        sluPatient.EditValue = -1
                        Exit Sub
                    End If
                Next
            End If
            Dim dr As New DataGridViewRow
            dr.CreateCells(flxPatients)
            dr.Cells(colPTID.Index).Value = sluPatient.EditValue
            dr.Cells(colPTName.Index).Value = sluPatient.Text
            flxPatients.Rows.AddRange(dr)
            sluPatient.EditValue = -1
            ' Adding a patient narrows the patient filter, so the report is loaded again.
            tmrLoadReport.Enabled = True
        End If

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs)
        splitPatientSuperbills.Collapsed = True
    End Sub
    Private Sub cmdOK_Click(sender As Object, e As EventArgs)
        splitPatientSuperbills.Collapsed = True
        Call LoadReport()

    End Sub

    Private Sub ckPatients_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles ckMoreOptions.CheckedChanged
        ' The panel with more options follows the check box: checked expands it, unchecked
        ' collapses it.
        If ckMoreOptions.Checked Then
            splitPatientSuperbills.Collapsed = False
        Else
            splitPatientSuperbills.Collapsed = True
        End If
    End Sub

    Private Sub lstPatients_CheckMemberChanged(sender As Object, e As EventArgs)
        If blnLoading = False Then tmrLoadReport.Enabled = True

    End Sub

    Private Sub barApptTypes_EditValueChanged(sender As Object, e As EventArgs)
        If blnLoading = False Then tmrLoadReport.Enabled = True

    End Sub

    Private Sub barProviders_EditValueChanged(sender As Object, e As EventArgs) Handles barProviders.EditValueChanged
        ' Like a resource or date change, a provider change clears the patient grid so the patient
        ' filter is dropped.
        If blnLoading = False Then flxPatients.Rows.Clear() : tmrLoadReport.Enabled = True
    End Sub

    Private Sub flxPatients_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxPatients.CellClick
        ' Clicks on the header row have RowIndex -1 and are ignored. Removing the last patient
        ' leaves no patient condition at all on the next load.
        If e.ColumnIndex = colRemovePatient.Index And e.RowIndex > -1 Then
            flxPatients.Rows.RemoveAt(e.RowIndex)
            tmrLoadReport.Enabled = True
        End If
    End Sub

    Private Sub ckIncludeWatermark_CheckedChanged(sender As Object, e As EventArgs) Handles ckIncludeWatermark.CheckedChanged
        If blnLoading = False Then
            ' Nothing is saved or changed until LoadReport has given the report a numeric Tag.
            If IsNumeric(rptCurrent.Tag) Then


                ' The old setting is deleted and the new one inserted in one batch, so each user
                ' keeps at most one watermark row, and Load reads the stored 1 or 0 on the next
                ' open.
                Dim sSQL As String = "DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA='SUPERBILLS' AND SELECTION = 'WATERMARK';" & vbCrLf
                sSQL = sSQL & "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES "

                If ckIncludeWatermark.Checked Then
                    If rptCurrent.Watermarks.Count > 0 Then _
                        rptCurrent.Watermarks(0).ImageTransparency = 0
                    sSQL = sSQL & "(@USER,'SUPERBILLS','WATERMARK',1,'')"
                Else
                    If rptCurrent.Watermarks.Count > 0 Then _
                    rptCurrent.Watermarks(0).ImageTransparency = 255
                    sSQL = sSQL & "(@USER,'SUPERBILLS','WATERMARK',0,'')"
                End If
                Using cmd As New SqlCommand(sSQL, cnLocal)
                    cmd.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)

                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

                ' A shown document is rebuilt with the new setting, then the viewer is redrawn.
                If docViewer.DocumentSource IsNot Nothing Then rptCurrent.CreateDocument(True)
                ' Redrawn whether or not a document was rebuilt.
                docViewer.Refresh()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps the "All" row and the type rows in step. The stored Value is read as the state before
    ''' this click and the new state is set by code, with blnLoading True so these changes do not
    ''' trigger other handlers.
    ''' </summary>
    Private Sub flxApptTypes_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxApptTypes.CellContentClick
        Dim allChecked As Boolean = False
        If blnLoading = False Then
            If e.ColumnIndex = colApptTypeSelect.Index And e.RowIndex > -1 Then
                blnLoading = True
                If e.RowIndex = 0 Then 'toggle the all button
                    ' An unchecked "All" row checks every row and a checked one clears every row,
                    ' the fixed rows included.
                    If flxApptTypes.Rows(0).Cells(colApptTypeSelect.Index).Value = False Then

                        For Each dr As DataGridViewRow In flxApptTypes.Rows
                            dr.Cells(colApptTypeSelect.Index).Value = True
                        Next
                    Else

                        For Each dr As DataGridViewRow In flxApptTypes.Rows
                            dr.Cells(colApptTypeSelect.Index).Value = False
                        Next
                    End If
                Else
                    ' Unchecking any type also unchecks "All". Checking one rechecks "All" only
                    ' when every row from 1 on is checked; for example, if row 3 was the only
                    ' unchecked row, clicking it checks row 0 too.
                    If flxApptTypes.Rows(e.RowIndex).Cells(colApptTypeSelect.Index).Value = True Then
                        flxApptTypes.Rows(e.RowIndex).Cells(colApptTypeSelect.Index).Value = False
                        flxApptTypes.Rows(0).Cells(colApptTypeSelect.Index).Value = False
                    Else
                        flxApptTypes.Rows(e.RowIndex).Cells(colApptTypeSelect.Index).Value = True
                        allChecked = True
                        For rowApptTypes As Integer = 1 To flxApptTypes.RowCount - 1
                            If flxApptTypes.Rows(rowApptTypes).Cells(colApptTypeSelect.Index).Value = False Then
                                allChecked = False
                            End If
                        Next
                        If allChecked = True Then
                            flxApptTypes.Rows(0).Cells(colApptTypeSelect.Index).Value = True
                        End If
                    End If
                End If

                blnLoading = False

                ' A type change clears the patient grid like the other filter changes, so the next
                ' result refills it.
                flxPatients.Rows.Clear()
                tmrLoadReport.Enabled = True
            End If
        End If
    End Sub
End Class
