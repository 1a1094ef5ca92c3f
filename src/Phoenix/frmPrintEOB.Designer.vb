<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintEOB
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintEOB))
        Me.docViewer = New DevExpress.XtraPrinting.Preview.DocumentViewer()
        Me.tmrLoadReport = New System.Windows.Forms.Timer(Me.components)
        Me.ribbonTop = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.cmdPrintClaim = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdQuickPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.barcboReport = New DevExpress.XtraBars.BarEditItem()
        Me.cboReport = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.barCkWithForm = New DevExpress.XtraBars.BarEditItem()
        Me.ckWithForm = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.cmdFirst = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrev = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdNext = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdLast = New DevExpress.XtraBars.BarButtonItem()
        Me.ckIncludeWatermark = New DevExpress.XtraBars.BarCheckItem()
        Me.cmdExportToPDF = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgReportFormat = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgEOBOptions = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgNavigation = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgExport = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgPrint = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemPageNumberEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPageNumberEdit()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        CType(Me.ribbonTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckWithForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPageNumberEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'docViewer
        '
        Me.docViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docViewer.IsMetric = False
        Me.docViewer.Location = New System.Drawing.Point(0, 117)
        Me.docViewer.Name = "docViewer"
        Me.docViewer.Size = New System.Drawing.Size(1041, 777)
        Me.docViewer.TabIndex = 0
        '
        'ribbonTop
        '
        Me.ribbonTop.ExpandCollapseItem.Id = 0
        Me.ribbonTop.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ribbonTop.ExpandCollapseItem, Me.cmdPrintClaim, Me.cmdQuickPrint, Me.barcboReport, Me.barCkWithForm, Me.cmdFirst, Me.cmdPrev, Me.cmdNext, Me.cmdLast, Me.ckIncludeWatermark, Me.cmdExportToPDF})
        Me.ribbonTop.Location = New System.Drawing.Point(0, 0)
        Me.ribbonTop.MaxItemId = 21
        Me.ribbonTop.Name = "ribbonTop"
        Me.ribbonTop.OptionsExpandCollapseMenu.ShowQuickAccessToolbarItem = DevExpress.Utils.DefaultBoolean.[False]
        Me.ribbonTop.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.ribbonTop.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPageNumberEdit1, Me.RepositoryItemComboBox1, Me.cboReport, Me.RepositoryItemRadioGroup2, Me.ckWithForm, Me.RepositoryItemSpinEdit1})
        Me.ribbonTop.Size = New System.Drawing.Size(1041, 117)
        Me.ribbonTop.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'cmdPrintClaim
        '
        Me.cmdPrintClaim.Caption = "Print"
        Me.cmdPrintClaim.Id = 1
        Me.cmdPrintClaim.ImageOptions.Image = My.Resources.Resources.print_32x32
        Me.cmdPrintClaim.Name = "cmdPrintClaim"
        '
        'cmdQuickPrint
        '
        Me.cmdQuickPrint.Caption = "Quick Print"
        Me.cmdQuickPrint.Id = 2
        Me.cmdQuickPrint.ImageOptions.Image = My.Resources.Resources.printer
        Me.cmdQuickPrint.Name = "cmdQuickPrint"
        '
        'barcboReport
        '
        Me.barcboReport.Edit = Me.cboReport
        Me.barcboReport.EditValue = "Standard EOB"
        Me.barcboReport.EditWidth = 150
        Me.barcboReport.Id = 7
        Me.barcboReport.Name = "barcboReport"
        '
        'cboReport
        '
        Me.cboReport.AutoHeight = False
        Me.cboReport.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReport.Name = "cboReport"
        Me.cboReport.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'barCkWithForm
        '
        Me.barCkWithForm.Caption = "Show Watermark"
        Me.barCkWithForm.Edit = Me.ckWithForm
        Me.barCkWithForm.EditValue = True
        Me.barCkWithForm.Id = 10
        Me.barCkWithForm.Name = "barCkWithForm"
        '
        'ckWithForm
        '
        Me.ckWithForm.AutoHeight = False
        Me.ckWithForm.Name = "ckWithForm"
        Me.ckWithForm.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'cmdFirst
        '
        Me.cmdFirst.Caption = "|<"
        Me.cmdFirst.Id = 11
        Me.cmdFirst.Name = "cmdFirst"
        '
        'cmdPrev
        '
        Me.cmdPrev.Caption = "<"
        Me.cmdPrev.Id = 12
        Me.cmdPrev.Name = "cmdPrev"
        '
        'cmdNext
        '
        Me.cmdNext.Caption = ">"
        Me.cmdNext.Id = 13
        Me.cmdNext.Name = "cmdNext"
        '
        'cmdLast
        '
        Me.cmdLast.Caption = ">|"
        Me.cmdLast.Id = 14
        Me.cmdLast.Name = "cmdLast"
        '
        'ckIncludeWatermark
        '
        Me.ckIncludeWatermark.Caption = "Show Watermark"
        Me.ckIncludeWatermark.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.ckIncludeWatermark.Id = 17
        Me.ckIncludeWatermark.Name = "ckIncludeWatermark"
        '
        'cmdExportToPDF
        '
        Me.cmdExportToPDF.Caption = "Export to PDF"
        Me.cmdExportToPDF.Id = 20
        Me.cmdExportToPDF.Name = "cmdExportToPDF"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgReportFormat, Me.rpgEOBOptions, Me.rpgNavigation, Me.rpgExport, Me.rpgPrint})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "EOB Print Options"
        '
        'rpgReportFormat
        '
        Me.rpgReportFormat.ItemLinks.Add(Me.barcboReport)
        Me.rpgReportFormat.Name = "rpgReportFormat"
        Me.rpgReportFormat.Text = "Report Format"
        '
        'rpgEOBOptions
        '
        Me.rpgEOBOptions.ItemLinks.Add(Me.ckIncludeWatermark)
        Me.rpgEOBOptions.Name = "rpgEOBOptions"
        Me.rpgEOBOptions.Text = "EOB Options"
        '
        'rpgNavigation
        '
        Me.rpgNavigation.ItemLinks.Add(Me.cmdFirst)
        Me.rpgNavigation.ItemLinks.Add(Me.cmdPrev)
        Me.rpgNavigation.ItemLinks.Add(Me.cmdNext)
        Me.rpgNavigation.ItemLinks.Add(Me.cmdLast)
        Me.rpgNavigation.ItemsLayout = DevExpress.XtraBars.Ribbon.RibbonPageGroupItemsLayout.OneRow
        Me.rpgNavigation.Name = "rpgNavigation"
        Me.rpgNavigation.Text = "Navigation"
        '
        'rpgExport
        '
        Me.rpgExport.Alignment = DevExpress.XtraBars.Ribbon.RibbonPageGroupAlignment.Far
        Me.rpgExport.ItemLinks.Add(Me.cmdExportToPDF)
        Me.rpgExport.Name = "rpgExport"
        Me.rpgExport.Text = "Export"
        '
        'rpgPrint
        '
        Me.rpgPrint.Alignment = DevExpress.XtraBars.Ribbon.RibbonPageGroupAlignment.Far
        Me.rpgPrint.ItemLinks.Add(Me.cmdPrintClaim)
        Me.rpgPrint.ItemLinks.Add(Me.cmdQuickPrint)
        Me.rpgPrint.Name = "rpgPrint"
        Me.rpgPrint.Text = "Print"
        '
        'RepositoryItemPageNumberEdit1
        '
        Me.RepositoryItemPageNumberEdit1.AutoHeight = False
        Me.RepositoryItemPageNumberEdit1.Mask.EditMask = "########;"
        Me.RepositoryItemPageNumberEdit1.Name = "RepositoryItemPageNumberEdit1"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'BarButtonGroup1
        '
        Me.BarButtonGroup1.Caption = "BarButtonGroup1"
        Me.BarButtonGroup1.Id = 3
        Me.BarButtonGroup1.Name = "BarButtonGroup1"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "BarEditItem1"
        Me.BarEditItem1.Edit = Me.RepositoryItemPageNumberEdit1
        Me.BarEditItem1.Id = 4
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.Caption = "BarCheckItem1"
        Me.BarCheckItem1.Id = 9
        Me.BarCheckItem1.Name = "BarCheckItem1"
        '
        'BarEditItem3
        '
        Me.BarEditItem3.Caption = "BarEditItem3"
        Me.BarEditItem3.Edit = Me.RepositoryItemSpinEdit1
        Me.BarEditItem3.Id = 15
        Me.BarEditItem3.Name = "BarEditItem3"
        '
        'frmPrintEOB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1041, 894)
        Me.Controls.Add(Me.docViewer)
        Me.Controls.Add(Me.ribbonTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrintEOB"
        Me.Text = "Print EOB"
        CType(Me.ribbonTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckWithForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPageNumberEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents docViewer As DevExpress.XtraPrinting.Preview.DocumentViewer
    Friend WithEvents tmrLoadReport As System.Windows.Forms.Timer
    Friend WithEvents ribbonTop As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents cmdPrintClaim As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdQuickPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rpgReportFormat As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rpgPrint As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonGroup1 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPageNumberEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPageNumberEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents barcboReport As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboReport As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents barCkWithForm As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ckWithForm As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents cmdFirst As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrev As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdLast As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents rpgNavigation As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rpgEOBOptions As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ckIncludeWatermark As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents cmdExportToPDF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rpgExport As DevExpress.XtraBars.Ribbon.RibbonPageGroup

End Class
