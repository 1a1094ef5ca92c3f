<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintPostReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintPostReport))
        Me.docViewer = New DevExpress.XtraPrinting.Preview.DocumentViewer()
        Me.tmrLoadReport = New System.Windows.Forms.Timer(Me.components)
        Me.ribbonTop = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.cmdPrintClaim = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdQuickPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.lciReport = New DevExpress.XtraBars.BarEditItem()
        Me.cboReport = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.cmdFirst = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrev = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdNext = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdLast = New DevExpress.XtraBars.BarButtonItem()
        Me.barResources = New DevExpress.XtraBars.BarEditItem()
        Me.cboResources = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarEditItem4 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.barProviders = New DevExpress.XtraBars.BarEditItem()
        Me.cboProviders = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.ckMoreOptions = New DevExpress.XtraBars.BarCheckItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgReportFormat = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgPrint = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgNavigation = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemPageNumberEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPageNumberEdit()
        Me.optClaimType = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.ckWithForm = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.dtpAppt = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemPopupContainerEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.RepositoryItemCheckedComboBoxEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit()
        Me.BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.lblThereIsNothingToPrint = New DevExpress.XtraEditors.LabelControl()
        CType(Me.ribbonTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboResources, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProviders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPageNumberEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optClaimType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckWithForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpAppt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpAppt.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'docViewer
        '
        Me.docViewer.AutoZoom = True
        Me.docViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.docViewer.IsMetric = False
        Me.docViewer.Location = New System.Drawing.Point(0, 117)
        Me.docViewer.Name = "docViewer"
        Me.docViewer.Size = New System.Drawing.Size(1130, 777)
        Me.docViewer.TabIndex = 0
        '
        'ribbonTop
        '
        Me.ribbonTop.ExpandCollapseItem.Id = 0
        Me.ribbonTop.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ribbonTop.ExpandCollapseItem, Me.cmdPrintClaim, Me.cmdQuickPrint, Me.lciReport, Me.cmdFirst, Me.cmdPrev, Me.cmdNext, Me.cmdLast, Me.barResources, Me.BarEditItem4, Me.barProviders, Me.ckMoreOptions})
        Me.ribbonTop.Location = New System.Drawing.Point(0, 0)
        Me.ribbonTop.MaxItemId = 31
        Me.ribbonTop.Name = "ribbonTop"
        Me.ribbonTop.OptionsExpandCollapseMenu.ShowQuickAccessToolbarItem = DevExpress.Utils.DefaultBoolean.[False]
        Me.ribbonTop.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.ribbonTop.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPageNumberEdit1, Me.optClaimType, Me.cboReport, Me.RepositoryItemRadioGroup2, Me.ckWithForm, Me.RepositoryItemSpinEdit1, Me.cboResources, Me.RepositoryItemPopupContainerEdit1, Me.dtpAppt, Me.RepositoryItemPopupContainerEdit2, Me.RepositoryItemCheckedComboBoxEdit2, Me.cboProviders})
        Me.ribbonTop.Size = New System.Drawing.Size(1130, 117)
        Me.ribbonTop.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'cmdPrintClaim
        '
        Me.cmdPrintClaim.Caption = "Print"
        Me.cmdPrintClaim.Id = 1
        Me.cmdPrintClaim.ImageOptions.Image = Global.Phoenix.My.Resources.Resources.print_32x32
        Me.cmdPrintClaim.Name = "cmdPrintClaim"
        '
        'cmdQuickPrint
        '
        Me.cmdQuickPrint.Caption = "Quick Print"
        Me.cmdQuickPrint.Id = 2
        Me.cmdQuickPrint.ImageOptions.Image = Global.Phoenix.My.Resources.Resources.printer
        Me.cmdQuickPrint.Name = "cmdQuickPrint"
        '
        'lciReport
        '
        Me.lciReport.Caption = "Report Format"
        Me.lciReport.CaptionToEditorIndent = 10
        Me.lciReport.Edit = Me.cboReport
        Me.lciReport.EditValue = "ERA Post Report"
        Me.lciReport.EditWidth = 125
        Me.lciReport.Id = 7
        Me.lciReport.Name = "lciReport"
        '
        'cboReport
        '
        Me.cboReport.AutoHeight = False
        Me.cboReport.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReport.Name = "cboReport"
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
        'barResources
        '
        Me.barResources.Caption = "Resources  "
        Me.barResources.Edit = Me.cboResources
        Me.barResources.EditValue = ""
        Me.barResources.EditWidth = 250
        Me.barResources.Id = 16
        Me.barResources.Name = "barResources"
        '
        'cboResources
        '
        Me.cboResources.AutoHeight = False
        Me.cboResources.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboResources.Name = "cboResources"
        '
        'BarEditItem4
        '
        Me.BarEditItem4.Caption = "BarEditItem4"
        Me.BarEditItem4.Edit = Me.RepositoryItemPopupContainerEdit1
        Me.BarEditItem4.Id = 17
        Me.BarEditItem4.Name = "BarEditItem4"
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        '
        'barProviders
        '
        Me.barProviders.Caption = "Providers    "
        Me.barProviders.Edit = Me.cboProviders
        Me.barProviders.EditWidth = 250
        Me.barProviders.Id = 24
        Me.barProviders.Name = "barProviders"
        '
        'cboProviders
        '
        Me.cboProviders.AutoHeight = False
        Me.cboProviders.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboProviders.Name = "cboProviders"
        '
        'ckMoreOptions
        '
        Me.ckMoreOptions.Caption = "More Options"
        Me.ckMoreOptions.Id = 29
        Me.ckMoreOptions.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P)
        Me.ckMoreOptions.Name = "ckMoreOptions"
        Me.ckMoreOptions.ShowItemShortcut = DevExpress.Utils.DefaultBoolean.[True]
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgReportFormat, Me.rpgPrint, Me.rpgNavigation})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Print Options"
        '
        'rpgReportFormat
        '
        Me.rpgReportFormat.ItemLinks.Add(Me.lciReport)
        Me.rpgReportFormat.Name = "rpgReportFormat"
        Me.rpgReportFormat.Text = "Report Format"
        '
        'rpgPrint
        '
        Me.rpgPrint.Alignment = DevExpress.XtraBars.Ribbon.RibbonPageGroupAlignment.Far
        Me.rpgPrint.ItemLinks.Add(Me.cmdPrintClaim)
        Me.rpgPrint.ItemLinks.Add(Me.cmdQuickPrint)
        Me.rpgPrint.Name = "rpgPrint"
        Me.rpgPrint.Text = "Print"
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
        'RepositoryItemPageNumberEdit1
        '
        Me.RepositoryItemPageNumberEdit1.AutoHeight = False
        Me.RepositoryItemPageNumberEdit1.Mask.EditMask = "########;"
        Me.RepositoryItemPageNumberEdit1.Name = "RepositoryItemPageNumberEdit1"
        '
        'optClaimType
        '
        Me.optClaimType.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("P", "Primary"), New DevExpress.XtraEditors.Controls.RadioGroupItem("S", "Secondary"), New DevExpress.XtraEditors.Controls.RadioGroupItem("T", "Tertiary")})
        Me.optClaimType.ItemsLayout = DevExpress.XtraEditors.RadioGroupItemsLayout.Flow
        Me.optClaimType.Name = "optClaimType"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'ckWithForm
        '
        Me.ckWithForm.AutoHeight = False
        Me.ckWithForm.Name = "ckWithForm"
        Me.ckWithForm.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'dtpAppt
        '
        Me.dtpAppt.AutoHeight = False
        Me.dtpAppt.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpAppt.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpAppt.Name = "dtpAppt"
        '
        'RepositoryItemPopupContainerEdit2
        '
        Me.RepositoryItemPopupContainerEdit2.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit2.Name = "RepositoryItemPopupContainerEdit2"
        '
        'RepositoryItemCheckedComboBoxEdit2
        '
        Me.RepositoryItemCheckedComboBoxEdit2.AutoHeight = False
        Me.RepositoryItemCheckedComboBoxEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCheckedComboBoxEdit2.Name = "RepositoryItemCheckedComboBoxEdit2"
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
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "BarEditItem2"
        Me.BarEditItem2.Edit = Me.optClaimType
        Me.BarEditItem2.Id = 5
        Me.BarEditItem2.Name = "BarEditItem2"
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
        'lblThereIsNothingToPrint
        '
        Me.lblThereIsNothingToPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.lblThereIsNothingToPrint.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblThereIsNothingToPrint.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.lblThereIsNothingToPrint.Appearance.Options.UseBackColor = True
        Me.lblThereIsNothingToPrint.Appearance.Options.UseFont = True
        Me.lblThereIsNothingToPrint.Appearance.Options.UseTextOptions = True
        Me.lblThereIsNothingToPrint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblThereIsNothingToPrint.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblThereIsNothingToPrint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblThereIsNothingToPrint.Location = New System.Drawing.Point(443, 410)
        Me.lblThereIsNothingToPrint.Name = "lblThereIsNothingToPrint"
        Me.lblThereIsNothingToPrint.Size = New System.Drawing.Size(369, 67)
        Me.lblThereIsNothingToPrint.TabIndex = 2
        Me.lblThereIsNothingToPrint.Text = "There is nothing to print"
        Me.lblThereIsNothingToPrint.Visible = False
        '
        'frmPrintPostReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1130, 894)
        Me.Controls.Add(Me.lblThereIsNothingToPrint)
        Me.Controls.Add(Me.docViewer)
        Me.Controls.Add(Me.ribbonTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrintPostReport"
        Me.Text = "Print Post Report"
        CType(Me.ribbonTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboResources, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProviders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPageNumberEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optClaimType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckWithForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpAppt.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpAppt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit2, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents optClaimType As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents lciReport As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboReport As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ckWithForm As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents cmdFirst As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrev As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdLast As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents rpgNavigation As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents barResources As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboResources As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarEditItem4 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents dtpAppt As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemPopupContainerEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents RepositoryItemCheckedComboBoxEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents barProviders As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboProviders As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents ckMoreOptions As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents lblThereIsNothingToPrint As DevExpress.XtraEditors.LabelControl
End Class
