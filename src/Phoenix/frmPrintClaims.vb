' Previews and prints claim reports for the billing numbers given to the constructor, which stores
' the claim type, show-form flag and insurance UIDs and builds a parameterized IN clause for them.
' On load the form fills the report list from REPORT_HEADER and picks a report, either the one
' passed in or a default chosen by SelectReport. It then enables tmrLoadReport, whose tick runs
' LoadReport outside the Load handler. LoadReport fetches the layout and SQL, fills a DataTable
' and renders it into docViewer. Toolbar edits restart the timer and rebuild the title, and
' blnLoading mutes those handlers while Load sets the controls.
Imports System.IO
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils

Public Class frmPrintClaims

    Private frmPassedIn As Form
    Private iPassedInUID As Integer
    ''' <summary>
    ''' -1 means no report was requested; LoadReport declares a local of the same name, so it does
    ''' not change this field.
    ''' </summary>
    Private iReportUID As Integer = -1
    Private sSQLWhere As String
    ''' <summary>
    ''' Kept parallel to cboReport.Items, so a name's index in the combo is its UID's index here.
    ''' </summary>
    Private lstReportUIDs As List(Of Integer)
    ''' <summary>
    ''' Reused across reloads; its Tag holds the report UID once LoadReport has run.
    ''' </summary>
    Private rptCurrent As New DevExpress.XtraReports.UI.XtraReport
    ''' <summary>
    ''' One of "P", "S" or "T", the same letters barOptClaimType uses.
    ''' </summary>
    Private sClaimType As String = "P"
    Private blnCkShowForm As Boolean = False
    Private sBillNumbers As String = ""
    Private lstBillingValues As New List(Of Object)
    ''' <summary>
    ''' Insurance UIDs; -1 makes SelectReport skip the INSURANCE lookup for that claim type.
    ''' </summary>
    Private iCurrentPrimaryUID As Integer = -1
    Private iCurrentSecondaryUID As Integer = -1
    Private iCurrentTertiaryUID As Integer = -1

    Sub New(Optional iReportUIDToRun As Integer = -1, Optional sBillingNumbersPassedIn As String = "", Optional iClaimType As Integer = 1,
            Optional blnShowForm As Boolean = True, Optional iPrimaryUID As Integer = -1, Optional iSecondaryUID As Integer = -1, Optional iTertiaryUID As Integer = -1,
            Optional frmCalling As Form = Nothing)

        ' This call is required by the designer.
        InitializeComponent()
        iReportUID = iReportUIDToRun
        frmPassedIn = frmCalling
        lstBillingValues = ParseBillingNumbers(sBillingNumbersPassedIn)
        Dim lstParameterNames As New List(Of String)
        For iBill As Integer = 0 To lstBillingValues.Count - 1
            ' For "101, 102" this builds the clause "... BILLING IN (@BILLING_NUMBER0,
            ' @BILLING_NUMBER1)".
            lstParameterNames.Add("@BILLING_NUMBER" & iBill)
        Next
        sSQLWhere = " AND (BILLING_DETAIL_CHARGES.BILLING IN (" & String.Join(", ", lstParameterNames) & ")) "
        sBillNumbers = sBillingNumbersPassedIn
        ' 2 maps to "S", 3 to "T", and any other value, including 1, to "P".
        Select Case iClaimType
            Case 3
                sClaimType = "T"
            Case 2
                sClaimType = "S"
            Case Else
                sClaimType = "P"
        End Select
        blnCkShowForm = blnShowForm
        iCurrentPrimaryUID = iPrimaryUID
        iCurrentSecondaryUID = iSecondaryUID
        iCurrentTertiaryUID = iTertiaryUID
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Splits on commas, trims each part and skips blanks; "12, 'X''Y', abc" gives the Long 12, the
    ''' string X'Y and the string abc. A Nothing list gives an empty list.
    ''' </summary>
    Private Shared Function ParseBillingNumbers(sList As String) As List(Of Object)
        Dim lstValues As New List(Of Object)
        If sList Is Nothing Then Return lstValues
        For Each sPart As String In sList.Split(","c)
            Dim sValue As String = sPart.Trim()
            If sValue = "" Then Continue For
            Dim lNumber As Long
            ' The length test keeps a lone "'" from counting as a quoted value, since it both
            ' starts and ends with a quote.
            If sValue.Length >= 2 AndAlso sValue.StartsWith("'") AndAlso sValue.EndsWith("'") Then
                lstValues.Add(sValue.Substring(1, sValue.Length - 2).Replace("''", "'"))
            ElseIf Long.TryParse(sValue, lNumber) Then
                lstValues.Add(lNumber)
            Else
                lstValues.Add(sValue)
            End If
        Next
        Return lstValues
    End Function

    Private Sub frmPrintClaims_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Setting the bar editors below raises their EditValueChanged handlers, which return early
        ' while this is True.
        blnLoading = True
        lstReportUIDs = New List(Of Integer)
        Dim iDefaultReportUID As Integer = -1

        Using cm As New SqlClient.SqlCommand("SELECT UID, NAME FROM REPORT_HEADER WHERE Availability='Claims' ORDER BY NAME", cnLocal)
            Try
                Using drTemp As SqlClient.SqlDataReader = cm.ExecuteReader()
                    While drTemp.Read()
                        ' UID and name are added in the same pass, which keeps lstReportUIDs
                        ' aligned with the combo items.
                        lstReportUIDs.Add(drTemp(0))
                        Me.cboReport.Items.Add(drTemp(1).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        barOptClaimType.EditValue = sClaimType
        ' A passed UID is used only if it belongs to a Claims report; otherwise the claim type
        ' picks the default.
        If iReportUID > -1 AndAlso lstReportUIDs.Contains(iReportUID) Then
            barcboReport.EditValue = cboReport.Items(lstReportUIDs.IndexOf(iReportUID))
        Else
            SelectReport()
        End If

        barCkWithForm.EditValue = blnCkShowForm

        blnLoading = False
        ' One tick loads the chosen report.
        tmrLoadReport.Enabled = True
    End Sub

    Private Sub SelectReport()
        Dim iDefaultReportUID As Integer = -1
        Dim sSQLReportForm As String
        Dim iFormUID As Integer = -1
        ' The claim type picks both the CLAIM_FORM column and the insurance UID to read it from.
        Select Case barOptClaimType.EditValue
            Case "T"
                sSQLReportForm = "SELECT CLAIM_FORM3 FROM INSURANCE"
                iFormUID = iCurrentTertiaryUID
            Case "S"
                sSQLReportForm = "SELECT CLAIM_FORM2 FROM INSURANCE"
                iFormUID = iCurrentSecondaryUID
            Case Else
                sSQLReportForm = "SELECT CLAIM_FORM1 FROM INSURANCE"
                iFormUID = iCurrentPrimaryUID
        End Select

        If iFormUID > -1 Then
            Using cm As New SqlClient.SqlCommand(sSQLReportForm & " WHERE UID = @UID", cnLocal)
                cm.Parameters.AddWithValue("@UID", iFormUID)
                Try
                    Using drTemp As SqlClient.SqlDataReader = cm.ExecuteReader()
                        While drTemp.Read()
                            If IsNumeric(drTemp(0)) Then
                                iDefaultReportUID = drTemp(0)
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If
        If iDefaultReportUID = -1 Then
            ' The query has no WHERE here, so it reads every PREFERENCES row and the last numeric
            ' value read wins.
            sSQLReportForm = sSQLReportForm.Replace("INSURANCE", "PREFERENCES")
            Using cm As New SqlClient.SqlCommand(sSQLReportForm, cnLocal)
                Try
                    Using drTemp As SqlClient.SqlDataReader = cm.ExecuteReader()
                        While drTemp.Read()
                            If IsNumeric(drTemp(0)) Then
                                iDefaultReportUID = drTemp(0)
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If

        ' Setting EditValue fires barcboReport_EditValueChanged, which starts the timer unless the
        ' form is loading.
        If iDefaultReportUID > -1 And lstReportUIDs.Contains(iDefaultReportUID) Then
            barcboReport.EditValue = cboReport.Items(lstReportUIDs.IndexOf(iDefaultReportUID))
        ElseIf lstReportUIDs.Count > 0 Then
            barcboReport.EditValue = cboReport.Items(0)
        End If
    End Sub

    Private Sub LoadReport()

        Dim sLayout As String = ""
        Dim sSQL As String = ""
        Dim dtDataTable As New DataTable("REPORT_DATA")
        ' The selected name's position in the combo gives the UID; with duplicate names IndexOf
        ' returns the first.
        Dim iIndex As Integer = cboReport.Items.IndexOf(barcboReport.EditValue)
        If iIndex < 0 Then Exit Sub

        Dim iReportUID As Integer = lstReportUIDs(iIndex)
        Using cm As New SqlClient.SqlCommand("SELECT * FROM REPORT_HEADER WHERE UID=@UID", cnLocal)
            cm.Parameters.AddWithValue("@UID", iReportUID)
            Try
                Using drTemp As SqlClient.SqlDataReader = cm.ExecuteReader()
                    While drTemp.Read()
                        ' Layout and SQL are taken only when the first column of the row is not
                        ' null.
                        If Not IsDBNull(drTemp(0)) Then
                            sLayout = drTemp("LAYOUT_XML").ToString
                            sSQL = drTemp("SQL").ToString
                        End If
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' barCkWithForm_EditValueChanged treats a numeric Tag as proof that a report has been
        ' loaded.
        rptCurrent.Tag = iReportUID

        If sLayout <> "" Then
            ' the program's data folder (C:\ProgramData\SELRABEX\Phoenix on Windows, made by frmMain2_Load): Mono reads a "C:\" path as a folder below the working one
            Dim sReportPath As String = gloLocalDataFolder & "ViewRpt.xml"
            ' The layout text goes through a file because LoadLayoutFromXml is given a path here.
            If File.Exists(sReportPath) Then
                File.Delete(sReportPath)
            End If
            File.WriteAllText(sReportPath, sLayout)
            ' Runs the layout load inside DevExpress's trusted deserialization scope.
            DeserializationSettings.InvokeTrusted(
                Sub()
                    rptCurrent.LoadLayoutFromXml(sReportPath)
                End Sub
            )
            ' The loaded layout carries its own watermark setting, so the show-form option is
            ' applied again here.
            If rptCurrent.Watermarks.Count > 0 Then
                ' Transparency 0 shows the watermark image and 255 hides it.
                If barCkWithForm.EditValue = True Then
                    rptCurrent.Watermarks(0).ImageTransparency = 0
                Else
                    rptCurrent.Watermarks(0).ImageTransparency = 255
                End If
            End If

        End If

        If sSQL <> "" Then
            ' After uppercasing, the CLAIM_TYPE token becomes a quoted letter, so "X = claim_type"
            ' turns into "X = 'S'" for secondary claims.
            sSQL = sSQL.ToUpper
            Select Case barOptClaimType.EditValue
                Case "T"
                    sSQL = sSQL.Replace("CLAIM_TYPE", "'T'")
                Case "S"
                    sSQL = sSQL.Replace("CLAIM_TYPE", "'S'")
                Case Else
                    sSQL = sSQL.Replace("CLAIM_TYPE", "'P'")
            End Select

            ' The parameters added below must match the names in sSQLWhere, which
            ' InsertWhereClause merges into the query.
            sSQL = InsertWhereClause(sSQL, sSQLWhere)
            Using cmReport As New SqlClient.SqlCommand(sSQL, cnLocal)
                For iBill As Integer = 0 To lstBillingValues.Count - 1
                    cmReport.Parameters.AddWithValue("@BILLING_NUMBER" & iBill, lstBillingValues(iBill))
                Next
                Try
                    Using drReportData As SqlClient.SqlDataReader = cmReport.ExecuteReader()
                        dtDataTable.Load(drReportData)
                    End Using
                Catch ex As Exception
                    ' On failure the DataTable stays empty and the report is still bound and
                    ' rendered.
                    MsgBox(ex.Message)
                End Try
            End Using
            rptCurrent.DataSource = dtDataTable
        End If

        rptCurrent.ReportPrintOptions.DetailCount = 6
        docViewer.DocumentSource = rptCurrent
        ' True builds the pages in the background while the viewer shows them.
        rptCurrent.CreateDocument(True)
        GenerateFormTitle()

    End Sub

    Private Sub tmrLoadReport_Tick(sender As Object, e As EventArgs) Handles tmrLoadReport.Tick
        ' Disabled first so each enable leads to a single LoadReport call.
        tmrLoadReport.Enabled = False
        LoadReport()
    End Sub

    Private Sub barCkWithForm_EditValueChanged(sender As Object, e As EventArgs) Handles barCkWithForm.EditValueChanged
        ' Before the first load the Tag is not numeric, so only the title is updated.
        If IsNumeric(rptCurrent.Tag) Then
            If barCkWithForm.EditValue = True Then
                rptCurrent.Watermarks(0).ImageTransparency = 0
            Else
                rptCurrent.Watermarks(0).ImageTransparency = 255
            End If
            ' The document is rebuilt only when the viewer already shows a source.
            If docViewer.DocumentSource IsNot Nothing Then rptCurrent.CreateDocument(True)
            docViewer.Refresh()
        End If

        GenerateFormTitle()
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

    ''' <summary>
    ''' True while frmPrintClaims_Load sets the editors, muting the change handlers.
    ''' </summary>
    Private blnLoading As Boolean = False
    Private Sub barcboReport_EditValueChanged(sender As Object, e As EventArgs) Handles barcboReport.EditValueChanged
        If blnLoading = False Then
            ' Restarting the timer defers the reload, so changes made before it ticks end in one
            ' LoadReport call.
            tmrLoadReport.Enabled = True
            GenerateFormTitle()
        End If
    End Sub

    Private Sub GenerateFormTitle()
        ' With report "Claim A", the form option checked, a secondary claim type and sBillNumbers
        ' "101, 102", this builds "Claim A with form Secondary (101, 102)".
        Dim sTitle As String = barcboReport.EditValue.ToString
        If barCkWithForm.EditValue = True Then
            sTitle = sTitle & " with form"
        End If
        Select Case barOptClaimType.EditValue
            Case "T"
                sTitle = sTitle & " Tertiary"
            Case "S"
                sTitle = sTitle & " Secondary"
            Case Else
                sTitle = sTitle & " Primary"
        End Select
        sTitle = sTitle & " (" & sBillNumbers & ")"
        Me.Text = sTitle
    End Sub

    Private Sub barOptClaimType_EditValueChanged(sender As Object, e As EventArgs) Handles barOptClaimType.EditValueChanged
        If blnLoading = False Then
            ' SelectReport may set barcboReport, whose own handler also enables the timer; the
            ' reload still happens once.
            SelectReport()
            tmrLoadReport.Enabled = True
            GenerateFormTitle()
        End If
    End Sub

End Class
