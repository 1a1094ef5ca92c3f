' Lets the user pick a report marked for ERAs, load its stored layout and SQL, run that SQL
' against the ERA UIDs passed in, and preview or print the result. Load fills lstReportUIDs and
' cboReport.Items together, chooses a starting report, and then enables tmrLoadReport, whose tick
' runs LoadReport. Later combo changes re-enable the timer. blnLoading keeps the combo change
' raised during Load from scheduling a second load. The two lists share indexes, so a combo
' position maps straight to a report UID.
Imports System.Data.SqlClient
Imports DevExpress
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Preview

Public Class frmPrintPostReport
    Private frmPassedIn As Form
    Private iReportUID As Integer = -1
    Private sERAUIDsPassedIn As String = ""
    Private sSQLWhere As String
    ''' <summary>
    ''' Runs parallel to cboReport.Items, so index i holds the UID of the report whose name is item
    ''' i.
    ''' </summary>
    Private lstReportUIDs As List(Of Integer)
    Private tblProviders As DataTable
    Private tblResources As DataTable
    Private tblPatients As DataTable
    Private rptCurrent As New XtraReport
    Private blnLoading As Boolean = False
    ''' <summary>
    ''' A report UID of -1 means none was requested. sERAUIDs is a comma-separated list of ERA UIDs
    ''' used to filter the report SQL.
    ''' </summary>
    Public Sub New(Optional iReportUIDToRun As Integer = -1, Optional sERAUIDs As String = "",
                   Optional frmCalling As Form = Nothing)
        InitializeComponent()
        iReportUID = iReportUIDToRun
        sERAUIDsPassedIn = sERAUIDs
        frmPassedIn = frmCalling
    End Sub
    Private Sub frmPrintReport_Load(sender As Object, e As EventArgs) Handles Me.Load
        blnLoading = True
        lstReportUIDs = New List(Of Integer)
        ' Both lists are filled from the same rows in name order, which keeps their indexes
        ' aligned.
        Using cmd As New SqlCommand("SELECT UID, NAME FROM REPORT_HEADER WHERE Availability='ERAs' ORDER BY NAME", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    While dr.Read()
                        lstReportUIDs.Add(dr(0))
                        cboReport.Items.Add(dr(1).ToString())
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' The requested UID's position in lstReportUIDs picks the matching name in the combo.
        If iReportUID > -1 Then
            lciReport.EditValue = cboReport.Items(lstReportUIDs.IndexOf(iReportUID))
        Else
            SelectReport()
        End If
        blnLoading = False

        tmrLoadReport.Enabled = True
    End Sub
    ''' <summary>
    ''' The SUPERBILL preference names the default report. If several rows hold numbers, the last
    ''' one read wins. If that UID is not listed, the first report is chosen. With no reports,
    ''' nothing is selected and LoadReport shows the nothing-to-print label.
    ''' </summary>
    Private Sub SelectReport()
        Dim iSearchUID As Integer = -1
        Using cmd As New SqlCommand("SELECT SUPERBILL FROM PREFERENCES", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    While dr.Read()
                        If IsNumeric(dr(0)) Then
                            iSearchUID = CInt(dr(0))
                        End If
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        If iSearchUID > -1 And lstReportUIDs.Contains(iSearchUID) Then
            lciReport.EditValue = cboReport.Items(lstReportUIDs.IndexOf(iSearchUID))
        ElseIf lstReportUIDs.Count > 0 Then
            lciReport.EditValue = cboReport.Items(0)
        End If
    End Sub
    Private Sub LoadReport()
        Dim sLayoutXML As String = ""
        Dim sSQL As String = ""
        Dim sNewWhere As String = ""

        Dim tblData As New DataTable("REPORT_DATA")

        ' Maps the selected name back to its index and then to the UID. With duplicate names,
        ' IndexOf returns the first match, so the first such report is loaded.
        Dim iIndex = cboReport.Items.IndexOf(lciReport.EditValue)
        If iIndex < 0 Then
            lblThereIsNothingToPrint.Visible = True
            Return
        End If
        Dim iSelectedUID = lstReportUIDs(iIndex)
        lblThereIsNothingToPrint.Visible = False
        docViewer.DocumentSource = Nothing
        ' Tag stays -1 while the header is read and is then set to the selected UID.
        rptCurrent.Tag = -1

        Using cmd As New SqlCommand("SELECT * FROM REPORT_HEADER WHERE UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iSelectedUID)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    While dr.Read()
                        If Not IsDBNull(dr(0)) Then
                            sLayoutXML = dr("LAYOUT_XML").ToString
                            sSQL = dr("SQL").ToString
                        End If
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        rptCurrent.Tag = iSelectedUID


        ' The layout goes to a fixed file under the common application data folder, replaced on
        ' every load, and is read back with LoadLayoutFromXml. An empty layout leaves rptCurrent
        ' with whatever layout it already had.
        If sLayoutXML <> "" Then
            Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) &
                        "\SELRABEX\Phoenix\ViewSuperbill.xml"

            'Write the XML file to disk
            If (System.IO.File.Exists(sPath)) Then
                'First Delete the file that was written last time we viewed this report.
                System.IO.File.Delete(sPath)
            End If

            System.IO.File.WriteAllText(sPath, sLayoutXML)

            'Need to deserialize from file.
            DevExpress.Utils.DeserializationSettings.InvokeTrusted(Sub() rptCurrent.LoadLayoutFromXml(sPath))
        End If

        If sSQL <> "" Then
            ' For "12, 15" this gives @ERA0 and @ERA1, the clause " AND ERA_DETAILS.ERA_UID IN
            ' (@ERA0, @ERA1)", and the trimmed string values "12" and "15". An empty list still
            ' yields one parameter holding an empty string.
            Dim sERAUIDList() As String = sERAUIDsPassedIn.Split(","c)
            Dim lstERAParams As New List(Of String)
            For iERA As Integer = 0 To sERAUIDList.Length - 1
                lstERAParams.Add("@ERA" & iERA)
            Next
            sNewWhere = sNewWhere & " AND ERA_DETAILS.ERA_UID IN (" & String.Join(", ", lstERAParams) & ")"

            sSQL = InsertWhereClause(sSQL, sNewWhere)
            Using cmd As New SqlCommand(sSQL, cnLocal)
                For iERA As Integer = 0 To sERAUIDList.Length - 1
                    cmd.Parameters.AddWithValue("@ERA" & iERA, sERAUIDList(iERA).Trim())
                Next
                Try
                    Using dr As SqlDataReader = cmd.ExecuteReader
                        tblData.Load(dr)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using

            rptCurrent.DataSource = tblData
            ' Matches the name given to tblData when it was created.
            rptCurrent.DataMember = "REPORT_DATA"
        End If
        ' When the SQL is empty or returns no rows, the viewer stays cleared and the label is
        ' shown, even if a layout loaded.
        If tblData.Rows.Count > 0 Then
            docViewer.DocumentSource = rptCurrent
            rptCurrent.CreateDocument(True)
        Else
            lblThereIsNothingToPrint.Visible = True
        End If

        GenerateFormTitle()
    End Sub
    Private Sub tmrLoadReport_Tick(sender As Object, e As EventArgs) Handles tmrLoadReport.Tick
        ' Turning the timer off first means each enable produces exactly one LoadReport.
        tmrLoadReport.Enabled = False
        LoadReport()
    End Sub

    Private Sub cmdPrintClaim_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrintClaim.ItemClick
        rptCurrent.PrintDialog()
    End Sub

    Private Sub cmdQuickPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdQuickPrint.ItemClick
        rptCurrent.Print()
    End Sub
    Private Sub cmdLast_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdLast.ItemClick
        docViewer.SelectLastPage()
    End Sub

    Private Sub cmdFirst_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdFirst.ItemClick
        docViewer.SelectFirstPage()
    End Sub

    Private Sub cmdPrev_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrev.ItemClick
        docViewer.SelectPrevPage()
    End Sub

    Private Sub cmdNext_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdNext.ItemClick
        docViewer.SelectNextPage()
    End Sub

    Private Sub barcboReport_EditValueChanged(sender As Object, e As EventArgs) Handles lciReport.EditValueChanged
        ' Ignored during Load, because Load starts the timer itself once the selection is set.
        If blnLoading Then Return
        tmrLoadReport.Enabled = True
    End Sub
    Private Sub GenerateFormTitle()
        ' For example, "Post Report - (Claims) " when the combo shows Claims.
        Dim sTitle = "Post Report" & " - "
        sTitle = sTitle & "(" & lciReport.EditValue & ")" & " "

        Text = sTitle

    End Sub

End Class
