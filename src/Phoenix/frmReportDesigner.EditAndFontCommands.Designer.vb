Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraReports.Wizards
Imports DevExpress.XtraReports.UI

Partial Public Class frmReportDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportDesigner))
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem14 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem15 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem16 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem17 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem18 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem19 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem20 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem21 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem22 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem23 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem24 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip25 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem25 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem25 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip26 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem26 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem26 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip27 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem27 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem27 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip28 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem28 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem28 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip29 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem29 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem29 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip30 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem30 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem30 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip31 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem31 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem31 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip32 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem32 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem32 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip33 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem33 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem33 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        SuperToolTip1.FixedTooltipWidth = True
        ToolTipTitleItem1.Text = "Scripts (F6)"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Perform custom calculations by handling script events."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        SuperToolTip1.MaxWidth = 210
        Me.CommandBarItem3.SuperTip = SuperToolTip1
        '
        'CommandBarItem4
        '
        Me.CommandBarItem4.Caption = "Undo"
        Me.CommandBarItem4.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Undo
        Me.CommandBarItem4.Enabled = False
        Me.CommandBarItem4.Id = 4
        Me.CommandBarItem4.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Z Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem4.Name = "CommandBarItem4"
        SuperToolTip2.FixedTooltipWidth = True
        ToolTipTitleItem2.Text = "Undo (Ctrl+Z)"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Undo the last operation."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 210
        Me.CommandBarItem4.SuperTip = SuperToolTip2
        '
        'CommandBarItem5
        '
        Me.CommandBarItem5.Caption = "Redo"
        Me.CommandBarItem5.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Redo
        Me.CommandBarItem5.Enabled = False
        Me.CommandBarItem5.Id = 5
        Me.CommandBarItem5.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Y Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem5.Name = "CommandBarItem5"
        SuperToolTip3.FixedTooltipWidth = True
        ToolTipTitleItem3.Text = "Redo (Ctrl+Y)"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Redo the last operation."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 210
        Me.CommandBarItem5.SuperTip = SuperToolTip3
        '
        'CommandBarItem10
        '
        Me.CommandBarItem10.Caption = "New Report"
        Me.CommandBarItem10.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.NewReport
        Me.CommandBarItem10.Description = "Create a new blank report."
        Me.CommandBarItem10.Enabled = False
        Me.CommandBarItem10.Id = 10
        Me.CommandBarItem10.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem10.Name = "CommandBarItem10"
        SuperToolTip4.FixedTooltipWidth = True
        ToolTipTitleItem4.Text = "New Blank Report (Ctrl+N)"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Create a new blank report."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 210
        Me.CommandBarItem10.SuperTip = SuperToolTip4
        '
        'CommandBarItem11
        '
        Me.CommandBarItem11.Caption = "New Report via Wizard..."
        Me.CommandBarItem11.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.NewReportWizard
        Me.CommandBarItem11.Description = "Launch the report wizard to create a new report."
        Me.CommandBarItem11.Enabled = False
        Me.CommandBarItem11.Id = 11
        Me.CommandBarItem11.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.W Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem11.Name = "CommandBarItem11"
        SuperToolTip5.FixedTooltipWidth = True
        ToolTipTitleItem5.Text = "New Report via Wizard (Ctrl+W)"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Launch the report wizard to create a new report."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 210
        Me.CommandBarItem11.SuperTip = SuperToolTip5
        '
        'CommandBarItem12
        '
        Me.CommandBarItem12.Caption = "Save"
        Me.CommandBarItem12.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SaveFile
        Me.CommandBarItem12.Description = "Save the current report."
        Me.CommandBarItem12.Enabled = False
        Me.CommandBarItem12.Id = 12
        Me.CommandBarItem12.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.S Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem12.Name = "CommandBarItem12"
        SuperToolTip6.FixedTooltipWidth = True
        ToolTipTitleItem6.Text = "Save Report (Ctrl+S)"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Save the current report."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 210
        Me.CommandBarItem12.SuperTip = SuperToolTip6
        '
        'CommandBarItem13
        '
        Me.CommandBarItem13.Caption = "Save As..."
        Me.CommandBarItem13.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SaveFileAs
        Me.CommandBarItem13.Description = "Save the current report with a new name."
        Me.CommandBarItem13.Enabled = False
        Me.CommandBarItem13.Id = 13
        Me.CommandBarItem13.Name = "CommandBarItem13"
        SuperToolTip7.FixedTooltipWidth = True
        ToolTipTitleItem7.Text = "Save Report As"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Save the current report with a new name."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 210
        Me.CommandBarItem13.SuperTip = SuperToolTip7
        '
        'CommandBarItem14
        '
        Me.CommandBarItem14.Caption = "Paste"
        Me.CommandBarItem14.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Paste
        Me.CommandBarItem14.Enabled = False
        Me.CommandBarItem14.Id = 14
        Me.CommandBarItem14.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.V Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem14.Name = "CommandBarItem14"
        SuperToolTip8.FixedTooltipWidth = True
        ToolTipTitleItem8.Text = "Paste (Ctrl+V)"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Paste the contents of the Clipboard."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 210
        Me.CommandBarItem14.SuperTip = SuperToolTip8
        '
        'CommandBarItem15
        '
        Me.CommandBarItem15.Caption = "Cut"
        Me.CommandBarItem15.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Cut
        Me.CommandBarItem15.Enabled = False
        Me.CommandBarItem15.Id = 15
        Me.CommandBarItem15.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.X Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem15.Name = "CommandBarItem15"
        Me.CommandBarItem15.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        SuperToolTip9.FixedTooltipWidth = True
        ToolTipTitleItem9.Text = "Cut (Ctrl+X)"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Cut the selected controls from the report and put them on the Clipboard."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 210
        Me.CommandBarItem15.SuperTip = SuperToolTip9
        '
        'CommandBarItem16
        '
        Me.CommandBarItem16.Caption = "Copy"
        Me.CommandBarItem16.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Copy
        Me.CommandBarItem16.Enabled = False
        Me.CommandBarItem16.Id = 16
        Me.CommandBarItem16.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.C Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem16.Name = "CommandBarItem16"
        Me.CommandBarItem16.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        SuperToolTip10.FixedTooltipWidth = True
        ToolTipTitleItem10.Text = "Copy (Ctrl+C)"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Copy the selected controls and put them on the Clipboard."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 210
        Me.CommandBarItem16.SuperTip = SuperToolTip10
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Edit = Me.RecentlyUsedItemsComboBox1
        Me.BarEditItem1.EditWidth = 140
        Me.BarEditItem1.Id = 17
        Me.BarEditItem1.Name = "BarEditItem1"
        SuperToolTip11.FixedTooltipWidth = True
        ToolTipTitleItem11.Text = "Font"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Change the font face."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 210
        Me.BarEditItem1.SuperTip = SuperToolTip11
        '
        'RecentlyUsedItemsComboBox1
        '
        Me.RecentlyUsedItemsComboBox1.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.RecentlyUsedItemsComboBox1.AppearanceDropDown.Options.UseFont = True
        Me.RecentlyUsedItemsComboBox1.AutoHeight = False
        Me.RecentlyUsedItemsComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RecentlyUsedItemsComboBox1.Name = "RecentlyUsedItemsComboBox1"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Edit = Me.DesignRepositoryItemComboBox1
        Me.BarEditItem2.EditWidth = 55
        Me.BarEditItem2.Id = 18
        Me.BarEditItem2.Name = "BarEditItem2"
        SuperToolTip12.FixedTooltipWidth = True
        ToolTipTitleItem12.Text = "Font Size"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Change the font size."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 210
        Me.BarEditItem2.SuperTip = SuperToolTip12
        '
        'DesignRepositoryItemComboBox1
        '
        Me.DesignRepositoryItemComboBox1.AutoHeight = False
        Me.DesignRepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DesignRepositoryItemComboBox1.Name = "DesignRepositoryItemComboBox1"
        '
        'BarDockPanelsListItem1
        '
        Me.BarDockPanelsListItem1.Caption = "Windows"
        Me.BarDockPanelsListItem1.DockManager = Me.dockManager
        Me.BarDockPanelsListItem1.Id = 19
        Me.BarDockPanelsListItem1.Name = "BarDockPanelsListItem1"
        Me.BarDockPanelsListItem1.ShowCustomizationItem = False
        Me.BarDockPanelsListItem1.ShowDockPanels = True
        Me.BarDockPanelsListItem1.ShowToolbars = False
        SuperToolTip13.FixedTooltipWidth = True
        ToolTipTitleItem13.Text = "Show/Hide Windows"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Change the visibility of dock panels that assist in report creation."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        SuperToolTip13.MaxWidth = 210
        Me.BarDockPanelsListItem1.SuperTip = SuperToolTip13
        '
        'dockManager
        '
        Me.dockManager.Form = Me
        Me.dockManager.HiddenPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.ReportExplorerDockPanel1, Me.FieldListDockPanel1, Me.PropertyGridDockPanel1, Me.ReportGalleryDockPanel1, Me.GroupAndSortDockPanel1, Me.ErrorListDockPanel1})
        Me.dockManager.ImageStream = CType(resources.GetObject("dockManager.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.dockManager.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "System.Windows.Forms.StatusBar", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl", "DevExpress.XtraBars.Navigation.OfficeNavigationBar", "DevExpress.XtraBars.Navigation.TileNavPane", "DevExpress.XtraBars.TabFormControl", "DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl", "DevExpress.XtraBars.ToolbarForm.ToolbarFormControl", "DevExpress.XtraReports.UserDesigner.XRToolBoxPanel"})
        '
        'ReportExplorerDockPanel1
        '
        Me.ReportExplorerDockPanel1.Controls.Add(Me.ReportExplorerDockPanel1_Container)
        Me.ReportExplorerDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.ReportExplorerDockPanel1.ID = New System.Guid("fb3ec6cc-3b9b-4b9c-91cf-cff78c1edbf1")
        Me.ReportExplorerDockPanel1.Location = New System.Drawing.Point(1, 24)
        Me.ReportExplorerDockPanel1.Name = "ReportExplorerDockPanel1"
        Me.ReportExplorerDockPanel1.OriginalSize = New System.Drawing.Size(324, 300)
        Me.ReportExplorerDockPanel1.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.ReportExplorerDockPanel1.SavedIndex = 0
        Me.ReportExplorerDockPanel1.SavedParent = Me.FieldListDockPanel1
        Me.ReportExplorerDockPanel1.SavedTabbed = True
        Me.ReportExplorerDockPanel1.Size = New System.Drawing.Size(324, 387)
        Me.ReportExplorerDockPanel1.Text = "Report Explorer"
        Me.ReportExplorerDockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        '
        'ReportExplorerDockPanel1_Container
        '
        Me.ReportExplorerDockPanel1_Container.Location = New System.Drawing.Point(0, 0)
        Me.ReportExplorerDockPanel1_Container.Name = "ReportExplorerDockPanel1_Container"
        Me.ReportExplorerDockPanel1_Container.Size = New System.Drawing.Size(324, 387)
        Me.ReportExplorerDockPanel1_Container.TabIndex = 0
        '
        'FieldListDockPanel1
        '
        Me.FieldListDockPanel1.Controls.Add(Me.FieldListDockPanel1_Container)
        Me.FieldListDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.FieldListDockPanel1.ID = New System.Guid("faf69838-a93f-4114-83e8-d0d09cc5ce95")
        Me.FieldListDockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FieldListDockPanel1.Name = "FieldListDockPanel1"
        Me.FieldListDockPanel1.OriginalSize = New System.Drawing.Size(325, 440)
        Me.FieldListDockPanel1.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.FieldListDockPanel1.SavedIndex = 0
        Me.FieldListDockPanel1.SavedParent = Me.ReportGalleryDockPanel1
        Me.FieldListDockPanel1.SavedSizeFactor = 1.00114R
        Me.FieldListDockPanel1.Size = New System.Drawing.Size(325, 440)
        Me.FieldListDockPanel1.Text = "Field List"
        Me.FieldListDockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        '
        'FieldListDockPanel1_Container
        '
        Me.FieldListDockPanel1_Container.Location = New System.Drawing.Point(1, 24)
        Me.FieldListDockPanel1_Container.Name = "FieldListDockPanel1_Container"
        Me.FieldListDockPanel1_Container.Size = New System.Drawing.Size(324, 416)
        Me.FieldListDockPanel1_Container.TabIndex = 0
        '
        'ReportGalleryDockPanel1
        '
        Me.ReportGalleryDockPanel1.Controls.Add(Me.ReportGalleryDockPanel1_Container)
        Me.ReportGalleryDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.ReportGalleryDockPanel1.ID = New System.Guid("7cd5b1e8-63bb-46f7-af65-af61eb851a38")
        Me.ReportGalleryDockPanel1.Location = New System.Drawing.Point(753, 146)
        Me.ReportGalleryDockPanel1.Name = "ReportGalleryDockPanel1"
        Me.ReportGalleryDockPanel1.OriginalSize = New System.Drawing.Size(325, 200)
        Me.ReportGalleryDockPanel1.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.ReportGalleryDockPanel1.SavedIndex = 0
        Me.ReportGalleryDockPanel1.SavedSizeFactor = 0.99886R
        Me.ReportGalleryDockPanel1.Size = New System.Drawing.Size(325, 879)
        Me.ReportGalleryDockPanel1.Text = "Report Gallery"
        Me.ReportGalleryDockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        '
        'ReportGalleryDockPanel1_Container
        '
        Me.ReportGalleryDockPanel1_Container.Location = New System.Drawing.Point(1, 24)
        Me.ReportGalleryDockPanel1_Container.Name = "ReportGalleryDockPanel1_Container"
        Me.ReportGalleryDockPanel1_Container.Size = New System.Drawing.Size(324, 855)
        Me.ReportGalleryDockPanel1_Container.TabIndex = 0
        '
        'PropertyGridDockPanel1
        '
        Me.PropertyGridDockPanel1.Controls.Add(Me.PropertyGridDockPanel1_Container)
        Me.PropertyGridDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.PropertyGridDockPanel1.ID = New System.Guid("b38d12c3-cd06-4dec-b93d-63a0088e495a")
        Me.PropertyGridDockPanel1.Location = New System.Drawing.Point(1, 24)
        Me.PropertyGridDockPanel1.Name = "PropertyGridDockPanel1"
        Me.PropertyGridDockPanel1.OriginalSize = New System.Drawing.Size(324, 385)
        Me.PropertyGridDockPanel1.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.PropertyGridDockPanel1.SavedIndex = 0
        Me.PropertyGridDockPanel1.SavedParent = Me.ReportGalleryDockPanel1
        Me.PropertyGridDockPanel1.SavedTabbed = True
        Me.PropertyGridDockPanel1.Size = New System.Drawing.Size(324, 826)
        Me.PropertyGridDockPanel1.Text = "Properties"
        Me.PropertyGridDockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        '
        'PropertyGridDockPanel1_Container
        '
        Me.PropertyGridDockPanel1_Container.Location = New System.Drawing.Point(0, 0)
        Me.PropertyGridDockPanel1_Container.Name = "PropertyGridDockPanel1_Container"
        Me.PropertyGridDockPanel1_Container.Size = New System.Drawing.Size(324, 826)
        Me.PropertyGridDockPanel1_Container.TabIndex = 0
        '
        'GroupAndSortDockPanel1
        '
        Me.GroupAndSortDockPanel1.Controls.Add(Me.GroupAndSortDockPanel1_Container)
        Me.GroupAndSortDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.GroupAndSortDockPanel1.ID = New System.Guid("4bab159e-c495-4d67-87dc-f4e895da443e")
        Me.GroupAndSortDockPanel1.Location = New System.Drawing.Point(0, 25)
        Me.GroupAndSortDockPanel1.Name = "GroupAndSortDockPanel1"
        Me.GroupAndSortDockPanel1.OriginalSize = New System.Drawing.Size(736, 146)
        Me.GroupAndSortDockPanel1.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.GroupAndSortDockPanel1.SavedIndex = 0
        Me.GroupAndSortDockPanel1.SavedParent = Me.ErrorListDockPanel1
        Me.GroupAndSortDockPanel1.SavedTabbed = True
        Me.GroupAndSortDockPanel1.Size = New System.Drawing.Size(753, 146)
        Me.GroupAndSortDockPanel1.Text = "Group and Sort"
        Me.GroupAndSortDockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        '
        'GroupAndSortDockPanel1_Container
        '
        Me.GroupAndSortDockPanel1_Container.Location = New System.Drawing.Point(0, 0)
        Me.GroupAndSortDockPanel1_Container.Name = "GroupAndSortDockPanel1_Container"
        Me.GroupAndSortDockPanel1_Container.Size = New System.Drawing.Size(753, 146)
        Me.GroupAndSortDockPanel1_Container.TabIndex = 0
        '
        'ErrorListDockPanel1
        '
        Me.ErrorListDockPanel1.Controls.Add(Me.ErrorListDockPanel1_Container)
        Me.ErrorListDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.ErrorListDockPanel1.ID = New System.Guid("5a9a01fd-6e95-4e81-a8c4-ac63153d7488")
        Me.ErrorListDockPanel1.Location = New System.Drawing.Point(0, 825)
        Me.ErrorListDockPanel1.Name = "ErrorListDockPanel1"
        Me.ErrorListDockPanel1.OriginalSize = New System.Drawing.Size(200, 200)
        Me.ErrorListDockPanel1.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.ErrorListDockPanel1.SavedIndex = 0
        Me.ErrorListDockPanel1.Size = New System.Drawing.Size(1078, 200)
        Me.ErrorListDockPanel1.Text = "Report Design Analyzer"
        Me.ErrorListDockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        '
        'ErrorListDockPanel1_Container
        '
        Me.ErrorListDockPanel1_Container.Location = New System.Drawing.Point(0, 25)
        Me.ErrorListDockPanel1_Container.Name = "ErrorListDockPanel1_Container"
        Me.ErrorListDockPanel1_Container.Size = New System.Drawing.Size(1078, 175)
        Me.ErrorListDockPanel1_Container.TabIndex = 0
        '
        'CommandBarItem17
        '
        Me.CommandBarItem17.Caption = "Bold"
        Me.CommandBarItem17.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.FontBold
        Me.CommandBarItem17.Enabled = False
        Me.CommandBarItem17.Id = 20
        Me.CommandBarItem17.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.B Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem17.Name = "CommandBarItem17"
        SuperToolTip14.FixedTooltipWidth = True
        ToolTipTitleItem14.Text = "Bold (Ctrl+B)"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Make the selected text bold."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        SuperToolTip14.MaxWidth = 210
        Me.CommandBarItem17.SuperTip = SuperToolTip14
        '
        'CommandBarItem18
        '
        Me.CommandBarItem18.Caption = "Italic"
        Me.CommandBarItem18.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.FontItalic
        Me.CommandBarItem18.Enabled = False
        Me.CommandBarItem18.Id = 21
        Me.CommandBarItem18.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.I Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem18.Name = "CommandBarItem18"
        SuperToolTip15.FixedTooltipWidth = True
        ToolTipTitleItem15.Text = "Italic (Ctrl+I)"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Italicize the text."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        SuperToolTip15.MaxWidth = 210
        Me.CommandBarItem18.SuperTip = SuperToolTip15
        '
        'CommandBarItem19
        '
        Me.CommandBarItem19.Caption = "Underline"
        Me.CommandBarItem19.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.FontUnderline
        Me.CommandBarItem19.Enabled = False
        Me.CommandBarItem19.Id = 22
        Me.CommandBarItem19.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.U Or System.Windows.Forms.Keys.Control))
        Me.CommandBarItem19.Name = "CommandBarItem19"
        SuperToolTip16.FixedTooltipWidth = True
        ToolTipTitleItem16.Text = "Underline (Ctrl+U)"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Underline the selected text."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        SuperToolTip16.MaxWidth = 210
        Me.CommandBarItem19.SuperTip = SuperToolTip16
        '
        'CommandColorBarItem1
        '
        Me.CommandColorBarItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.CommandColorBarItem1.Caption = "Foreground Color"
        Me.CommandColorBarItem1.CloseSubMenuOnClickMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.CommandColorBarItem1.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ForeColor
        Me.CommandColorBarItem1.Enabled = False
        Me.CommandColorBarItem1.Id = 23
        Me.CommandColorBarItem1.Name = "CommandColorBarItem1"
        SuperToolTip17.FixedTooltipWidth = True
        ToolTipTitleItem17.Text = "Foreground Color"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Change the text foreground color."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        SuperToolTip17.MaxWidth = 210
        Me.CommandColorBarItem1.SuperTip = SuperToolTip17
        '
        'CommandColorBarItem2
        '
        Me.CommandColorBarItem2.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.CommandColorBarItem2.Caption = "Background Color"
        Me.CommandColorBarItem2.CloseSubMenuOnClickMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.CommandColorBarItem2.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.BackColor
        Me.CommandColorBarItem2.Enabled = False
        Me.CommandColorBarItem2.Id = 24
        Me.CommandColorBarItem2.Name = "CommandColorBarItem2"
        SuperToolTip18.FixedTooltipWidth = True
        ToolTipTitleItem18.Text = "Background Color"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "Change the text background color."
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        SuperToolTip18.MaxWidth = 210
        Me.CommandColorBarItem2.SuperTip = SuperToolTip18
        '
        'CommandBarItem20
        '
        Me.CommandBarItem20.Caption = "Align Text Left"
        Me.CommandBarItem20.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.JustifyLeft
        Me.CommandBarItem20.Enabled = False
        Me.CommandBarItem20.Id = 25
        Me.CommandBarItem20.Name = "CommandBarItem20"
        SuperToolTip19.FixedTooltipWidth = True
        ToolTipTitleItem19.Text = "Align Text Left"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "Align text to the left."
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        SuperToolTip19.MaxWidth = 210
        Me.CommandBarItem20.SuperTip = SuperToolTip19
        '
        'CommandBarItem21
        '
        Me.CommandBarItem21.Caption = "Center Text"
        Me.CommandBarItem21.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.JustifyCenter
        Me.CommandBarItem21.Enabled = False
        Me.CommandBarItem21.Id = 26
        Me.CommandBarItem21.Name = "CommandBarItem21"
        SuperToolTip20.FixedTooltipWidth = True
        ToolTipTitleItem20.Text = "Center Text"
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "Center text between the left and right sides."
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipItem20)
        SuperToolTip20.MaxWidth = 210
        Me.CommandBarItem21.SuperTip = SuperToolTip20
        '
        'CommandBarItem22
        '
        Me.CommandBarItem22.Caption = "Align Text Right"
        Me.CommandBarItem22.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.JustifyRight
        Me.CommandBarItem22.Enabled = False
        Me.CommandBarItem22.Id = 27
        Me.CommandBarItem22.Name = "CommandBarItem22"
        SuperToolTip21.FixedTooltipWidth = True
        ToolTipTitleItem21.Text = "Align Text Right"
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "Align text to the right."
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipItem21)
        SuperToolTip21.MaxWidth = 210
        Me.CommandBarItem22.SuperTip = SuperToolTip21
        '
        'CommandBarItem23
        '
        Me.CommandBarItem23.Caption = "Justify"
        Me.CommandBarItem23.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.JustifyJustify
        Me.CommandBarItem23.Enabled = False
        Me.CommandBarItem23.Id = 28
        Me.CommandBarItem23.Name = "CommandBarItem23"
        SuperToolTip22.FixedTooltipWidth = True
        ToolTipTitleItem22.Text = "Justify"
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "Distribute text evenly to the left and right sides."
        SuperToolTip22.Items.Add(ToolTipTitleItem22)
        SuperToolTip22.Items.Add(ToolTipItem22)
        SuperToolTip22.MaxWidth = 210
        Me.CommandBarItem23.SuperTip = SuperToolTip22
        '
        'CommandBarItem24
        '
        Me.CommandBarItem24.Caption = "Strikethrough"
        Me.CommandBarItem24.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.FontStrikeout
        Me.CommandBarItem24.Enabled = False
        Me.CommandBarItem24.Id = 29
        Me.CommandBarItem24.Name = "CommandBarItem24"
        SuperToolTip23.FixedTooltipWidth = True
        ToolTipTitleItem23.Text = "Strikethrough"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "Cross the selected text out by drawing a line through it."
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipItem23)
        SuperToolTip23.MaxWidth = 210
        Me.CommandBarItem24.SuperTip = SuperToolTip23
        '
        'CommandBarItem25
        '
        Me.CommandBarItem25.Caption = "Align Text Top"
        Me.CommandBarItem25.Command = CType(118, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem25.Enabled = False
        Me.CommandBarItem25.Id = 30
        Me.CommandBarItem25.Name = "CommandBarItem25"
        SuperToolTip24.FixedTooltipWidth = True
        ToolTipTitleItem24.Text = "Align Text Top"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "Align text to the top."
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipItem24)
        SuperToolTip24.MaxWidth = 210
        Me.CommandBarItem25.SuperTip = SuperToolTip24
        '
        'CommandBarItem26
        '
        Me.CommandBarItem26.Caption = "Align Text Middle"
        Me.CommandBarItem26.Command = CType(119, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem26.Enabled = False
        Me.CommandBarItem26.Id = 31
        Me.CommandBarItem26.Name = "CommandBarItem26"
        SuperToolTip25.FixedTooltipWidth = True
        ToolTipTitleItem25.Text = "Align Text Middle"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "Center text between the top and bottom."
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipItem25)
        SuperToolTip25.MaxWidth = 210
        Me.CommandBarItem26.SuperTip = SuperToolTip25
        '
        'CommandBarItem27
        '
        Me.CommandBarItem27.Caption = "Align Text Bottom"
        Me.CommandBarItem27.Command = CType(120, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem27.Enabled = False
        Me.CommandBarItem27.Id = 32
        Me.CommandBarItem27.Name = "CommandBarItem27"
        SuperToolTip26.FixedTooltipWidth = True
        ToolTipTitleItem26.Text = "Align Text Bottom"
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "Align text to the bottom."
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipItem26)
        SuperToolTip26.MaxWidth = 210
        Me.CommandBarItem27.SuperTip = SuperToolTip26
        '
        'CommandBarItem28
        '
        Me.CommandBarItem28.Caption = "Add Calculated Field"
        Me.CommandBarItem28.Command = CType(18, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem28.Enabled = False
        Me.CommandBarItem28.Id = 33
        Me.CommandBarItem28.Name = "CommandBarItem28"
        Me.CommandBarItem28.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        SuperToolTip27.FixedTooltipWidth = True
        ToolTipTitleItem27.Text = "Add Calculated Field"
        ToolTipItem27.LeftIndent = 6
        ToolTipItem27.Text = "Create a custom field whose value is evaluated using an expression based on available data fields."
        SuperToolTip27.Items.Add(ToolTipTitleItem27)
        SuperToolTip27.Items.Add(ToolTipItem27)
        SuperToolTip27.MaxWidth = 210
        Me.CommandBarItem28.SuperTip = SuperToolTip27
        '
        'CommandBarItem29
        '
        Me.CommandBarItem29.Caption = "Add Parameter"
        Me.CommandBarItem29.Command = CType(21, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem29.Enabled = False
        Me.CommandBarItem29.Id = 34
        Me.CommandBarItem29.Name = "CommandBarItem29"
        Me.CommandBarItem29.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        SuperToolTip28.FixedTooltipWidth = True
        ToolTipTitleItem28.Text = "Add Parameter"
        ToolTipItem28.LeftIndent = 6
        ToolTipItem28.Text = "Create a new parameter to pass dynamic values to your report."
        SuperToolTip28.Items.Add(ToolTipTitleItem28)
        SuperToolTip28.Items.Add(ToolTipItem28)
        SuperToolTip28.MaxWidth = 210
        Me.CommandBarItem29.SuperTip = SuperToolTip28
        '
        'CommandBarItem30
        '
        Me.CommandBarItem30.Caption = "Add Data Source"
        Me.CommandBarItem30.Command = CType(16, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem30.Enabled = False
        Me.CommandBarItem30.Id = 35
        Me.CommandBarItem30.Name = "CommandBarItem30"
        SuperToolTip29.FixedTooltipWidth = True
        ToolTipTitleItem29.Text = "Add Data Source"
        ToolTipItem29.LeftIndent = 6
        ToolTipItem29.Text = "Create and set up a new data source for your report."
        SuperToolTip29.Items.Add(ToolTipTitleItem29)
        SuperToolTip29.Items.Add(ToolTipItem29)
        SuperToolTip29.MaxWidth = 210
        Me.CommandBarItem30.SuperTip = SuperToolTip29
        '
        'CommandBarItem31
        '
        Me.CommandBarItem31.Caption = "Extract Style"
        Me.CommandBarItem31.Command = CType(51, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem31.Enabled = False
        Me.CommandBarItem31.Id = 36
        Me.CommandBarItem31.Name = "CommandBarItem31"
        SuperToolTip30.FixedTooltipWidth = True
        ToolTipTitleItem30.Text = "Extract Style"
        ToolTipItem30.LeftIndent = 6
        ToolTipItem30.Text = "Create a new style based on the selected control's appearance settings. Apply the created style from the Styles gallery to other controls in your report."
        SuperToolTip30.Items.Add(ToolTipTitleItem30)
        SuperToolTip30.Items.Add(ToolTipItem30)
        SuperToolTip30.MaxWidth = 210
        Me.CommandBarItem31.SuperTip = SuperToolTip30
        '
        'CommandBarItem32
        '
        Me.CommandBarItem32.Caption = "All Borders"
        Me.CommandBarItem32.Command = CType(121, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem32.Enabled = False
        Me.CommandBarItem32.Id = 37
        Me.CommandBarItem32.Name = "CommandBarItem32"
        SuperToolTip31.FixedTooltipWidth = True
        ToolTipTitleItem31.Text = "All Borders"
        ToolTipItem31.LeftIndent = 6
        ToolTipItem31.Text = "Add all borders to the selected controls."
        SuperToolTip31.Items.Add(ToolTipTitleItem31)
        SuperToolTip31.Items.Add(ToolTipItem31)
        SuperToolTip31.MaxWidth = 210
        Me.CommandBarItem32.SuperTip = SuperToolTip31
        '
        'CommandBarItem33
        '
        Me.CommandBarItem33.Caption = "No Border"
        Me.CommandBarItem33.Command = CType(122, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem33.Enabled = False
        Me.CommandBarItem33.Id = 38
        Me.CommandBarItem33.Name = "CommandBarItem33"
        SuperToolTip32.FixedTooltipWidth = True
        ToolTipTitleItem32.Text = "No Border"
        ToolTipItem32.LeftIndent = 6
        ToolTipItem32.Text = "Remove borders from the selected controls."
        SuperToolTip32.Items.Add(ToolTipTitleItem32)
        SuperToolTip32.Items.Add(ToolTipItem32)
        SuperToolTip32.MaxWidth = 210
        Me.CommandBarItem33.SuperTip = SuperToolTip32
        '
        'CommandBarItem34
        '
        Me.CommandBarItem34.Caption = "Left Border"
        Me.CommandBarItem34.Command = CType(123, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem34.Enabled = False
        Me.CommandBarItem34.Id = 39
        Me.CommandBarItem34.Name = "CommandBarItem34"
        SuperToolTip33.FixedTooltipWidth = True
        ToolTipTitleItem33.Text = "Left Border"
        ToolTipItem33.LeftIndent = 6
        ToolTipItem33.Text = "Add the left border to the selected controls."
        SuperToolTip33.Items.Add(ToolTipTitleItem33)
        SuperToolTip33.Items.Add(ToolTipItem33)
        SuperToolTip33.MaxWidth = 210
        Me.CommandBarItem34.SuperTip = SuperToolTip33
        '
        'CommandBarItem35
        '
        Me.CommandBarItem35.Caption = "Top Border"
        Me.CommandBarItem35.Command = CType(124, DevExpress.XtraReports.UserDesigner.ReportCommand)
        Me.CommandBarItem35.Enabled = False
        Me.CommandBarItem35.Id = 40
        Me.CommandBarItem35.Name = "CommandBarItem35"
    End Sub

End Class
