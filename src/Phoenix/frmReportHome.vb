' Lists the XML-type reports stored in REPORT_HEADER in a read-only grid and passes the chosen
' report to the parent designer form. Load calls LoadReports, which fills tblReports and rebinds
' the grid. A double-click on a row passes that row's UID to the MDI parent's LoadReport. Closing
' by the user is cancelled and the tab's close button is hidden on Shown, so the form stays open
' as a fixed tab inside the designer.
Imports DevExpress.XtraTabbedMdi
Imports System.Data.SqlClient

Public Class frmReportHome

    Dim tblReports As DataTable

    Private Sub viewReports_DoubleClick(sender As Object, e As EventArgs) Handles viewReports.DoubleClick
        Dim UID As Integer
        Dim Name As String

        ' With no focused row the cell value is Nothing, so the handler returns before reading
        ' UID.
        If viewReports.GetFocusedRowCellValue("UID") Is Nothing Then Exit Sub

        UID = viewReports.GetFocusedRowCellValue("UID")
        Name = viewReports.GetFocusedRowCellValue("Name").ToString

        ' TryCast yields Nothing when the parent is not a frmReportDesigner, and the double-click
        ' then does nothing.
        Dim pf As frmReportDesigner = TryCast(Me.MdiParent, frmReportDesigner)

        If pf IsNot Nothing Then
            pf.LoadReport(UID)
        End If
    End Sub

    Private Sub cmdEditReport_Click(sender As Object, e As EventArgs)

        Dim UID As Integer
        Dim Name As String

        UID = viewReports.GetFocusedRowCellValue("UID")
        Name = viewReports.GetFocusedRowCellValue("Name").ToString

        Dim pf As frmReportDesigner = TryCast(Me.MdiParent, frmReportDesigner)

        If pf IsNot Nothing Then
            pf.LoadReport(UID)
        End If

    End Sub

    Private Sub frmReportHome_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.LoadReports()

    End Sub

    Private Sub frmReportHome_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only user closes are cancelled, so closing the MDI parent or shutting down the
        ' application still closes this form.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True

        End If

    End Sub

    Private Sub frmReportHome_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Dim xtabMDImgr As Object

        ' The null-conditional operator gives Nothing when the form has no MDI parent, which skips
        ' the tab lookup.
        xtabMDImgr = Me.MdiParent?.Controls.OfType(Of XtraTabbedMdiManager).FirstOrDefault

        If xtabMDImgr IsNot Nothing Then

            Dim xtabPg As Object = xtabMDImgr.Pages.FirstOrDefault(Function(p) p.MdiChild Is Me)

            If xtabPg IsNot Nothing Then
                xtabPg.ShowCloseButton = DevExpress.Utils.DefaultBoolean.[False]
            End If

        End If

    End Sub

    Private Sub cmdNewReport_Click(sender As Object, e As EventArgs)
        Dim pf As frmReportDesigner = TryCast(Me.MdiParent, frmReportDesigner)

        If pf IsNot Nothing Then
            pf.NewReport()
        End If

    End Sub

    Public Sub LoadReports()

        ' A fresh table on each call makes a reload replace the rows instead of appending to them.
        tblReports = New DataTable("REPORTS")

        Using cmd As New SqlCommand("SELECT * FROM [REPORT_HEADER] WHERE REPORT_TYPE = 'XML' ORDER BY AVAILABILITY, NAME", cnLocal)
            Try
                Using reader As SqlDataReader = cmd.ExecuteReader
                    tblReports.Load(reader)
                End Using

            Catch ex As Exception
                ' On failure the grid keeps its previous binding.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using


        gridReports.DataSource = tblReports
        ' PopulateColumns rebuilds the columns from the table schema, so the hide and read-only
        ' settings below must run after it.
        viewReports.PopulateColumns()

        viewReports.Columns("UID").Visible = False
        viewReports.Columns("LAYOUT_XML").Visible = False
        viewReports.Columns("SQL").Visible = False
        viewReports.Columns("Report_Type").Visible = False
        viewReports.Columns("FILE_TYPE").Visible = False
        viewReports.Columns("EDI_CONNECTION").Visible = False
        viewReports.Columns("ALLOW_LAYOUT_EDIT").Visible = False
        viewReports.Columns("ALLOW_SQL_EDIT").Visible = False
        viewReports.Columns("IS_SYSTEM_REPORT").Visible = False

        ' Every column is made read-only, so the grid is used only for choosing a report.
        For Each col As DevExpress.XtraGrid.Columns.GridColumn In viewReports.Columns
            col.OptionsColumn.AllowEdit = False
        Next

        viewReports.BestFitColumns()

    End Sub

    Private Sub gridReports_Click(sender As Object, e As EventArgs) Handles gridReports.Click

    End Sub
End Class
