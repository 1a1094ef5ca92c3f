Partial Class frmReportDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim superToolTip74 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem74 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem74 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip75 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem75 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem75 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip76 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem76 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem76 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip77 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem77 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem77 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip78 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem78 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem78 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip79 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem79 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem79 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip80 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem80 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem80 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip81 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem81 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem81 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip82 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem82 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem82 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip83 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem83 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem83 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip84 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem84 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem84 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip85 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem85 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem85 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip86 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem86 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem86 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip87 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem87 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem87 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip88 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem88 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem88 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip89 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem89 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem89 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip90 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem90 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem90 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip91 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem91 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem91 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip92 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem92 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem92 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip93 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem93 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem93 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip94 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem94 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem94 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip95 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem95 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem95 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip96 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem96 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem96 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip97 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem97 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem97 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip98 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem98 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem98 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip99 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem99 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem99 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip100 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem100 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem100 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip101 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem101 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem101 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip102 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem102 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem102 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip103 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem103 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem103 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip104 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem104 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem104 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip105 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem105 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem105 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip106 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem106 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem106 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip107 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem107 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem107 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip108 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem108 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem108 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim superToolTip109 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim toolTipTitleItem109 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim toolTipItem109 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        superToolTip74.FixedTooltipWidth = True
        toolTipTitleItem74.Text = "Zoom In (Ctrl+Add)"
        toolTipItem74.LeftIndent = 6
        toolTipItem74.Text = "Zoom in to get a close-up view of the report."
        superToolTip74.Items.Add(toolTipTitleItem74)
        superToolTip74.Items.Add(toolTipItem74)
        superToolTip74.MaxWidth = 210
        Me.CommandBarItem74.SuperTip = superToolTip74
        '
        'CommandBarItem75
        '
        Me.CommandBarItem75.Caption = "Zoom Out"
        Me.CommandBarItem75.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ZoomOut
        Me.CommandBarItem75.Enabled = False
        Me.CommandBarItem75.Id = 86
        Me.CommandBarItem75.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Subtract))
        Me.CommandBarItem75.Name = "CommandBarItem75"
        superToolTip75.FixedTooltipWidth = True
        toolTipTitleItem75.Text = "Zoom Out (Ctrl+Subtract)"
        toolTipItem75.LeftIndent = 6
        toolTipItem75.Text = "Zoom out to see more of the report at a reduced size."
        superToolTip75.Items.Add(toolTipTitleItem75)
        superToolTip75.Items.Add(toolTipItem75)
        superToolTip75.MaxWidth = 210
        Me.CommandBarItem75.SuperTip = superToolTip75
        '
        'CommandBarItem76
        '
        Me.CommandBarItem76.Caption = "Validate"
        Me.CommandBarItem76.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ValidateScripts
        Me.CommandBarItem76.Enabled = False
        Me.CommandBarItem76.Id = 87
        Me.CommandBarItem76.Name = "CommandBarItem76"
        superToolTip76.FixedTooltipWidth = True
        toolTipTitleItem76.Text = "Validate Scripts"
        toolTipItem76.LeftIndent = 6
        toolTipItem76.Text = "Check whether report scripts contain errors. If errors are found, they are listed " & _
            "in the Scripts Errors panel."
        superToolTip76.Items.Add(toolTipTitleItem76)
        superToolTip76.Items.Add(toolTipItem76)
        superToolTip76.MaxWidth = 210
        Me.CommandBarItem76.SuperTip = superToolTip76
        '
        'CommandGalleryBarItem1
        '
        Me.CommandGalleryBarItem1.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.FillPathGradientDialog
        Me.CommandGalleryBarItem1.Enabled = False
        '
        '
        '
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Disabled.Options.UseTextOptions = True
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Disabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Disabled.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        '
        '
        '
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Hovered.Options.UseTextOptions = True
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Hovered.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Hovered.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        '
        '
        '
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Normal.Options.UseTextOptions = True
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Normal.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Normal.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        '
        '
        '
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Pressed.Options.UseTextOptions = True
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Pressed.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CommandGalleryBarItem1.Gallery.Appearance.ItemCaptionAppearance.Pressed.TextOptions.Trimming = DevExpress.Utils.Trimming.EllipsisCharacter
        Me.CommandGalleryBarItem1.Gallery.ColumnCount = 7
        Me.CommandGalleryBarItem1.Gallery.ImageSize = New System.Drawing.Size(75, 30)
        Me.CommandGalleryBarItem1.Gallery.ItemCheckMode = DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.Multiple
        Me.CommandGalleryBarItem1.Gallery.ShowItemText = True
        Me.CommandGalleryBarItem1.Id = 88
        Me.CommandGalleryBarItem1.Name = "CommandGalleryBarItem1"
        '
        'CommandGalleryBarItem2
        '
        Me.CommandGalleryBarItem2.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SelectGaugeStyle
        Me.CommandGalleryBarItem2.Enabled = False
        Me.CommandGalleryBarItem2.Gallery.ColumnCount = 8
        Me.CommandGalleryBarItem2.Gallery.ImageSize = New System.Drawing.Size(100, 33)
        Me.CommandGalleryBarItem2.Gallery.ItemCheckMode = DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.SingleCheck
        Me.CommandGalleryBarItem2.Gallery.ShowItemText = True
        Me.CommandGalleryBarItem2.Id = 89
        Me.CommandGalleryBarItem2.Name = "CommandGalleryBarItem2"
        '
        'CommandGalleryBarItem3
        '
        Me.CommandGalleryBarItem3.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SelectSparklineStyle
        Me.CommandGalleryBarItem3.Enabled = False
        Me.CommandGalleryBarItem3.Gallery.ColumnCount = 7
        Me.CommandGalleryBarItem3.Gallery.ImageSize = New System.Drawing.Size(75, 45)
        Me.CommandGalleryBarItem3.Gallery.ItemCheckMode = DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.SingleCheck
        Me.CommandGalleryBarItem3.Id = 90
        Me.CommandGalleryBarItem3.Name = "CommandGalleryBarItem3"
        '
        'CommandGalleryBarItem4
        '
        Me.CommandGalleryBarItem4.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TextOrientation
        Me.CommandGalleryBarItem4.Enabled = False
        Me.CommandGalleryBarItem4.Gallery.ColumnCount = 4
        Me.CommandGalleryBarItem4.Gallery.ImageSize = New System.Drawing.Size(48, 48)
        Me.CommandGalleryBarItem4.Gallery.ItemCheckMode = DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.SingleCheck
        Me.CommandGalleryBarItem4.Id = 91
        Me.CommandGalleryBarItem4.Name = "CommandGalleryBarItem4"
        '
        'CommandGalleryBarItem5
        '
        Me.CommandGalleryBarItem5.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableStyle
        Me.CommandGalleryBarItem5.Enabled = False
        Me.CommandGalleryBarItem5.Gallery.ColumnCount = 7
        Me.CommandGalleryBarItem5.Gallery.ImageSize = New System.Drawing.Size(48, 48)
        Me.CommandGalleryBarItem5.Gallery.ItemCheckMode = DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.SingleCheck
        Me.CommandGalleryBarItem5.Id = 92
        Me.CommandGalleryBarItem5.Name = "CommandGalleryBarItem5"
        '
        'CommandGalleryBarItem6
        '
        Me.CommandGalleryBarItem6.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.FormatPainter
        Me.CommandGalleryBarItem6.Enabled = False
        Me.CommandGalleryBarItem6.Gallery.ColumnCount = 23
        Me.CommandGalleryBarItem6.Gallery.DistanceBetweenItems = 8
        Me.CommandGalleryBarItem6.Gallery.ImageSize = New System.Drawing.Size(32, 32)
        Me.CommandGalleryBarItem6.Gallery.ScaleImages = DevExpress.Utils.DefaultBoolean.[True]
        Me.CommandGalleryBarItem6.Id = 93
        Me.CommandGalleryBarItem6.Name = "CommandGalleryBarItem6"
        '
        'CommandBarEditItem2
        '
        Me.CommandBarEditItem2.Caption = "Width: "
        Me.CommandBarEditItem2.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableCellWidth
        Me.CommandBarEditItem2.Edit = Me.RepositoryItemSpinEdit1
        Me.CommandBarEditItem2.EditWidth = 50
        Me.CommandBarEditItem2.Enabled = False
        Me.CommandBarEditItem2.Id = 94
        Me.CommandBarEditItem2.Name = "CommandBarEditItem2"
        superToolTip77.FixedTooltipWidth = True
        toolTipTitleItem77.Text = "Cell Width"
        toolTipItem77.LeftIndent = 6
        toolTipItem77.Text = "Set the cell width."
        superToolTip77.Items.Add(toolTipTitleItem77)
        superToolTip77.Items.Add(toolTipItem77)
        superToolTip77.MaxWidth = 210
        Me.CommandBarEditItem2.SuperTip = superToolTip77
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit1.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'CommandBarEditItem3
        '
        Me.CommandBarEditItem3.Caption = "Height: "
        Me.CommandBarEditItem3.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableCellHeight
        Me.CommandBarEditItem3.Edit = Me.RepositoryItemSpinEdit2
        Me.CommandBarEditItem3.EditWidth = 50
        Me.CommandBarEditItem3.Enabled = False
        Me.CommandBarEditItem3.Id = 95
        Me.CommandBarEditItem3.Name = "CommandBarEditItem3"
        superToolTip78.FixedTooltipWidth = True
        toolTipTitleItem78.Text = "Cell Height"
        toolTipItem78.LeftIndent = 6
        toolTipItem78.Text = "Set the cell height."
        superToolTip78.Items.Add(toolTipTitleItem78)
        superToolTip78.Items.Add(toolTipItem78)
        superToolTip78.MaxWidth = 210
        Me.CommandBarEditItem3.SuperTip = superToolTip78
        '
        'RepositoryItemSpinEdit2
        '
        Me.RepositoryItemSpinEdit2.AutoHeight = False
        Me.RepositoryItemSpinEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit2.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.RepositoryItemSpinEdit2.Name = "RepositoryItemSpinEdit2"
        '
        'CommandBarEditItem4
        '
        Me.CommandBarEditItem4.Caption = "Horizontal Spacing: "
        Me.CommandBarEditItem4.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableCellHorizontalSpacing
        Me.CommandBarEditItem4.Edit = Me.RepositoryItemSpinEdit3
        Me.CommandBarEditItem4.EditWidth = 50
        Me.CommandBarEditItem4.Enabled = False
        Me.CommandBarEditItem4.Id = 96
        Me.CommandBarEditItem4.Name = "CommandBarEditItem4"
        superToolTip79.FixedTooltipWidth = True
        toolTipTitleItem79.Text = "Cell Horizontal Spacing"
        toolTipItem79.LeftIndent = 6
        toolTipItem79.Text = "Set the horizontal spacing between adjacent cells."
        superToolTip79.Items.Add(toolTipTitleItem79)
        superToolTip79.Items.Add(toolTipItem79)
        superToolTip79.MaxWidth = 210
        Me.CommandBarEditItem4.SuperTip = superToolTip79
        '
        'RepositoryItemSpinEdit3
        '
        Me.RepositoryItemSpinEdit3.AutoHeight = False
        Me.RepositoryItemSpinEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit3.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.RepositoryItemSpinEdit3.Name = "RepositoryItemSpinEdit3"
        '
        'CommandBarEditItem5
        '
        Me.CommandBarEditItem5.Caption = "Vertical Spacing: "
        Me.CommandBarEditItem5.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableCellVerticalSpacing
        Me.CommandBarEditItem5.Edit = Me.RepositoryItemSpinEdit4
        Me.CommandBarEditItem5.EditWidth = 50
        Me.CommandBarEditItem5.Enabled = False
        Me.CommandBarEditItem5.Id = 97
        Me.CommandBarEditItem5.Name = "CommandBarEditItem5"
        superToolTip80.FixedTooltipWidth = True
        toolTipTitleItem80.Text = "Cell Vertical Spacing"
        toolTipItem80.LeftIndent = 6
        toolTipItem80.Text = "Set the vertical spacing between adjacent cells."
        superToolTip80.Items.Add(toolTipTitleItem80)
        superToolTip80.Items.Add(toolTipItem80)
        superToolTip80.MaxWidth = 210
        Me.CommandBarEditItem5.SuperTip = superToolTip80
        '
        'RepositoryItemSpinEdit4
        '
        Me.RepositoryItemSpinEdit4.AutoHeight = False
        Me.RepositoryItemSpinEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit4.MaxValue = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.RepositoryItemSpinEdit4.Name = "RepositoryItemSpinEdit4"
        '
        'CommandBarEditItem7
        '
        Me.CommandBarEditItem7.Caption = "Control: "
        Me.CommandBarEditItem7.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartSelectedExportedControl
        Me.CommandBarEditItem7.Edit = Me.RepositoryItemLookUpEdit2
        Me.CommandBarEditItem7.EditWidth = 300
        Me.CommandBarEditItem7.Enabled = False
        Me.CommandBarEditItem7.Id = 99
        Me.CommandBarEditItem7.Name = "CommandBarEditItem7"
        superToolTip81.FixedTooltipWidth = True
        toolTipTitleItem81.Text = "Control"
        toolTipItem81.LeftIndent = 6
        toolTipItem81.Text = "Select a required control for specifying an event."
        superToolTip81.Items.Add(toolTipTitleItem81)
        superToolTip81.Items.Add(toolTipItem81)
        superToolTip81.MaxWidth = 210
        Me.CommandBarEditItem7.SuperTip = superToolTip81
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        '
        'CommandBarEditItem8
        '
        Me.CommandBarEditItem8.Caption = "Event: "
        Me.CommandBarEditItem8.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartSelectedExportedControlEvent
        Me.CommandBarEditItem8.Edit = Me.RepositoryItemComboBox1
        Me.CommandBarEditItem8.EditWidth = 300
        Me.CommandBarEditItem8.Enabled = False
        Me.CommandBarEditItem8.Id = 100
        Me.CommandBarEditItem8.Name = "CommandBarEditItem8"
        superToolTip82.FixedTooltipWidth = True
        toolTipTitleItem82.Text = "Event"
        toolTipItem82.LeftIndent = 6
        toolTipItem82.Text = "Select one of the available events."
        superToolTip82.Items.Add(toolTipTitleItem82)
        superToolTip82.Items.Add(toolTipItem82)
        superToolTip82.MaxWidth = 210
        Me.CommandBarEditItem8.SuperTip = superToolTip82
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'CommandBarItem77
        '
        Me.CommandBarItem77.Caption = "Table"
        Me.CommandBarItem77.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableSelection
        Me.CommandBarItem77.Enabled = False
        Me.CommandBarItem77.Id = 101
        Me.CommandBarItem77.Name = "CommandBarItem77"
        superToolTip83.FixedTooltipWidth = True
        toolTipTitleItem83.Text = "Select Table"
        toolTipItem83.LeftIndent = 6
        toolTipItem83.Text = "Select the entire table."
        superToolTip83.Items.Add(toolTipTitleItem83)
        superToolTip83.Items.Add(toolTipItem83)
        superToolTip83.MaxWidth = 210
        Me.CommandBarItem77.SuperTip = superToolTip83
        '
        'CommandBarItem78
        '
        Me.CommandBarItem78.Caption = "Row"
        Me.CommandBarItem78.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.RowSelection
        Me.CommandBarItem78.Enabled = False
        Me.CommandBarItem78.Id = 102
        Me.CommandBarItem78.Name = "CommandBarItem78"
        superToolTip84.FixedTooltipWidth = True
        toolTipTitleItem84.Text = "Select Row"
        toolTipItem84.LeftIndent = 6
        toolTipItem84.Text = "Select the current row."
        superToolTip84.Items.Add(toolTipTitleItem84)
        superToolTip84.Items.Add(toolTipItem84)
        superToolTip84.MaxWidth = 210
        Me.CommandBarItem78.SuperTip = superToolTip84
        '
        'CommandBarItem79
        '
        Me.CommandBarItem79.Caption = "Column"
        Me.CommandBarItem79.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ColumnSelection
        Me.CommandBarItem79.Enabled = False
        Me.CommandBarItem79.Id = 103
        Me.CommandBarItem79.Name = "CommandBarItem79"
        superToolTip85.FixedTooltipWidth = True
        toolTipTitleItem85.Text = "Select Column"
        toolTipItem85.LeftIndent = 6
        toolTipItem85.Text = "Select the current column."
        superToolTip85.Items.Add(toolTipTitleItem85)
        superToolTip85.Items.Add(toolTipItem85)
        superToolTip85.MaxWidth = 210
        Me.CommandBarItem79.SuperTip = superToolTip85
        '
        'CommandBarItem80
        '
        Me.CommandBarItem80.Caption = "Cell"
        Me.CommandBarItem80.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.CellDelete
        Me.CommandBarItem80.Enabled = False
        Me.CommandBarItem80.Id = 104
        Me.CommandBarItem80.Name = "CommandBarItem80"
        superToolTip86.FixedTooltipWidth = True
        toolTipTitleItem86.Text = "Delete Cell"
        toolTipItem86.LeftIndent = 6
        toolTipItem86.Text = "Delete the current cell."
        superToolTip86.Items.Add(toolTipTitleItem86)
        superToolTip86.Items.Add(toolTipItem86)
        superToolTip86.MaxWidth = 210
        Me.CommandBarItem80.SuperTip = superToolTip86
        '
        'CommandBarItem81
        '
        Me.CommandBarItem81.Caption = "Row"
        Me.CommandBarItem81.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.RowDelete
        Me.CommandBarItem81.Enabled = False
        Me.CommandBarItem81.Id = 105
        Me.CommandBarItem81.Name = "CommandBarItem81"
        superToolTip87.FixedTooltipWidth = True
        toolTipTitleItem87.Text = "Delete Row"
        toolTipItem87.LeftIndent = 6
        toolTipItem87.Text = "Delete the current row."
        superToolTip87.Items.Add(toolTipTitleItem87)
        superToolTip87.Items.Add(toolTipItem87)
        superToolTip87.MaxWidth = 210
        Me.CommandBarItem81.SuperTip = superToolTip87
        '
        'CommandBarItem82
        '
        Me.CommandBarItem82.Caption = "Column"
        Me.CommandBarItem82.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ColumnDelete
        Me.CommandBarItem82.Enabled = False
        Me.CommandBarItem82.Id = 106
        Me.CommandBarItem82.Name = "CommandBarItem82"
        superToolTip88.FixedTooltipWidth = True
        toolTipTitleItem88.Text = "Delete Column"
        toolTipItem88.LeftIndent = 6
        toolTipItem88.Text = "Delete the current column."
        superToolTip88.Items.Add(toolTipTitleItem88)
        superToolTip88.Items.Add(toolTipItem88)
        superToolTip88.MaxWidth = 210
        Me.CommandBarItem82.SuperTip = superToolTip88
        '
        'CommandBarItem83
        '
        Me.CommandBarItem83.Caption = "Table"
        Me.CommandBarItem83.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableDelete
        Me.CommandBarItem83.Enabled = False
        Me.CommandBarItem83.Id = 107
        Me.CommandBarItem83.Name = "CommandBarItem83"
        superToolTip89.FixedTooltipWidth = True
        toolTipTitleItem89.Text = "Delete Table"
        toolTipItem89.LeftIndent = 6
        toolTipItem89.Text = "Delete the entire table."
        superToolTip89.Items.Add(toolTipTitleItem89)
        superToolTip89.Items.Add(toolTipItem89)
        superToolTip89.MaxWidth = 210
        Me.CommandBarItem83.SuperTip = superToolTip89
        '
        'CommandBarItem84
        '
        Me.CommandBarItem84.Caption = "Row Above"
        Me.CommandBarItem84.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.RowInsertAbove
        Me.CommandBarItem84.Enabled = False
        Me.CommandBarItem84.Id = 108
        Me.CommandBarItem84.Name = "CommandBarItem84"
        superToolTip90.FixedTooltipWidth = True
        toolTipTitleItem90.Text = "Insert Row Above"
        toolTipItem90.LeftIndent = 6
        toolTipItem90.Text = "Add a new row directly above the current row."
        superToolTip90.Items.Add(toolTipTitleItem90)
        superToolTip90.Items.Add(toolTipItem90)
        superToolTip90.MaxWidth = 210
        Me.CommandBarItem84.SuperTip = superToolTip90
        '
        'CommandBarItem85
        '
        Me.CommandBarItem85.Caption = "Row Below"
        Me.CommandBarItem85.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.RowInsertBelow
        Me.CommandBarItem85.Enabled = False
        Me.CommandBarItem85.Id = 109
        Me.CommandBarItem85.Name = "CommandBarItem85"
        superToolTip91.FixedTooltipWidth = True
        toolTipTitleItem91.Text = "Insert Row Below"
        toolTipItem91.LeftIndent = 6
        toolTipItem91.Text = "Add a new row directly below the current row."
        superToolTip91.Items.Add(toolTipTitleItem91)
        superToolTip91.Items.Add(toolTipItem91)
        superToolTip91.MaxWidth = 210
        Me.CommandBarItem85.SuperTip = superToolTip91
        '
        'CommandBarItem86
        '
        Me.CommandBarItem86.Caption = "Column to Left"
        Me.CommandBarItem86.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ColumnInsertLeft
        Me.CommandBarItem86.Enabled = False
        Me.CommandBarItem86.Id = 110
        Me.CommandBarItem86.Name = "CommandBarItem86"
        superToolTip92.FixedTooltipWidth = True
        toolTipTitleItem92.Text = "Insert Column to Left"
        toolTipItem92.LeftIndent = 6
        toolTipItem92.Text = "Add a new column directly to the left of the current column."
        superToolTip92.Items.Add(toolTipTitleItem92)
        superToolTip92.Items.Add(toolTipItem92)
        superToolTip92.MaxWidth = 210
        Me.CommandBarItem86.SuperTip = superToolTip92
        '
        'CommandBarItem87
        '
        Me.CommandBarItem87.Caption = "Column to Right"
        Me.CommandBarItem87.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ColumnInsertRight
        Me.CommandBarItem87.Enabled = False
        Me.CommandBarItem87.Id = 111
        Me.CommandBarItem87.Name = "CommandBarItem87"
        superToolTip93.FixedTooltipWidth = True
        toolTipTitleItem93.Text = "Insert Column to Right"
        toolTipItem93.LeftIndent = 6
        toolTipItem93.Text = "Add a new column directly to the right of the current column."
        superToolTip93.Items.Add(toolTipTitleItem93)
        superToolTip93.Items.Add(toolTipItem93)
        superToolTip93.MaxWidth = 210
        Me.CommandBarItem87.SuperTip = superToolTip93
        '
        'CommandBarItem88
        '
        Me.CommandBarItem88.Caption = "Rows"
        Me.CommandBarItem88.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableRowsDistributeEvenly
        Me.CommandBarItem88.Enabled = False
        Me.CommandBarItem88.Id = 112
        Me.CommandBarItem88.Name = "CommandBarItem88"
        superToolTip94.FixedTooltipWidth = True
        toolTipTitleItem94.Text = "Distribute Rows Evenly"
        toolTipItem94.LeftIndent = 6
        toolTipItem94.Text = "Distribute the height of the selected rows equally between them."
        superToolTip94.Items.Add(toolTipTitleItem94)
        superToolTip94.Items.Add(toolTipItem94)
        superToolTip94.MaxWidth = 210
        Me.CommandBarItem88.SuperTip = superToolTip94
        '
        'CommandBarItem89
        '
        Me.CommandBarItem89.Caption = "Columns"
        Me.CommandBarItem89.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableColumnsDistributeEvenly
        Me.CommandBarItem89.Enabled = False
        Me.CommandBarItem89.Id = 113
        Me.CommandBarItem89.Name = "CommandBarItem89"
        superToolTip95.FixedTooltipWidth = True
        toolTipTitleItem95.Text = "Distribute Columns Evenly"
        toolTipItem95.LeftIndent = 6
        toolTipItem95.Text = "Distribute the width of the selected columns equally between them."
        superToolTip95.Items.Add(toolTipTitleItem95)
        superToolTip95.Items.Add(toolTipItem95)
        superToolTip95.MaxWidth = 210
        Me.CommandBarItem89.SuperTip = superToolTip95
        '
        'CommandBarItem90
        '
        Me.CommandBarItem90.Caption = "Merge Cells"
        Me.CommandBarItem90.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableMergeCells
        Me.CommandBarItem90.Enabled = False
        Me.CommandBarItem90.Id = 114
        Me.CommandBarItem90.Name = "CommandBarItem90"
        superToolTip96.FixedTooltipWidth = True
        toolTipTitleItem96.Text = "Merge Cells"
        toolTipItem96.LeftIndent = 6
        toolTipItem96.Text = "Merge the selected cells into one cell."
        superToolTip96.Items.Add(toolTipTitleItem96)
        superToolTip96.Items.Add(toolTipItem96)
        superToolTip96.MaxWidth = 210
        Me.CommandBarItem90.SuperTip = superToolTip96
        '
        'CommandBarItem91
        '
        Me.CommandBarItem91.Caption = "Split Cells"
        Me.CommandBarItem91.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.TableSplitCells
        Me.CommandBarItem91.Enabled = False
        Me.CommandBarItem91.Id = 115
        Me.CommandBarItem91.Name = "CommandBarItem91"
        superToolTip97.FixedTooltipWidth = True
        toolTipTitleItem97.Text = "Split Cells"
        toolTipItem97.LeftIndent = 6
        toolTipItem97.Text = "Split the selected cells into the specified number of rows or columns."
        superToolTip97.Items.Add(toolTipTitleItem97)
        superToolTip97.Items.Add(toolTipItem97)
        superToolTip97.MaxWidth = 210
        Me.CommandBarItem91.SuperTip = superToolTip97
        '
        'CommandBarItem92
        '
        Me.CommandBarItem92.Caption = "Run Designer"
        Me.CommandBarItem92.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PivotGridDataSoruceDesigner
        Me.CommandBarItem92.Enabled = False
        Me.CommandBarItem92.Id = 116
        Me.CommandBarItem92.Name = "CommandBarItem92"
        superToolTip98.FixedTooltipWidth = True
        toolTipTitleItem98.Text = "Run Designer"
        toolTipItem98.LeftIndent = 6
        toolTipItem98.Text = "Run the Pivot Grid Designer that allows customizing fields, the control's layout," & _
            " appearance settings and printing options."
        superToolTip98.Items.Add(toolTipTitleItem98)
        superToolTip98.Items.Add(toolTipItem98)
        superToolTip98.MaxWidth = 210
        Me.CommandBarItem92.SuperTip = superToolTip98
        '
        'CommandBarItem93
        '
        Me.CommandBarItem93.Caption = "Add Data Source"
        Me.CommandBarItem93.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PivotGridDataSourceWizard
        Me.CommandBarItem93.Enabled = False
        Me.CommandBarItem93.Id = 117
        Me.CommandBarItem93.Name = "CommandBarItem93"
        superToolTip99.FixedTooltipWidth = True
        toolTipTitleItem99.Text = "Add Data Source"
        toolTipItem99.LeftIndent = 6
        toolTipItem99.Text = "Set up a data source for a Pivot Grid."
        superToolTip99.Items.Add(toolTipTitleItem99)
        superToolTip99.Items.Add(toolTipItem99)
        superToolTip99.MaxWidth = 210
        Me.CommandBarItem93.SuperTip = superToolTip99
        '
        'CommandBarItem94
        '
        Me.CommandBarItem94.Caption = "Remove Field"
        Me.CommandBarItem94.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PivotGridRemoveField
        Me.CommandBarItem94.Enabled = False
        Me.CommandBarItem94.Id = 118
        Me.CommandBarItem94.Name = "CommandBarItem94"
        superToolTip100.FixedTooltipWidth = True
        toolTipTitleItem100.Text = "Remove Field"
        toolTipItem100.LeftIndent = 6
        toolTipItem100.Text = "Remove the selected Pivot Grid field."
        superToolTip100.Items.Add(toolTipTitleItem100)
        superToolTip100.Items.Add(toolTipItem100)
        superToolTip100.MaxWidth = 210
        Me.CommandBarItem94.SuperTip = superToolTip100
        '
        'CommandBarItem95
        '
        Me.CommandBarItem95.ActAsDropDown = True
        Me.CommandBarItem95.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.CommandBarItem95.Caption = "Add Field"
        Me.CommandBarItem95.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AddFieldToHeaders
        Me.CommandBarItem95.Enabled = False
        Me.CommandBarItem95.Id = 119
        Me.CommandBarItem95.Name = "CommandBarItem95"
        superToolTip101.FixedTooltipWidth = True
        toolTipTitleItem101.Text = "Add Field"
        toolTipItem101.LeftIndent = 6
        toolTipItem101.Text = "Add a new Pivot Grid field to a required header area."
        superToolTip101.Items.Add(toolTipTitleItem101)
        superToolTip101.Items.Add(toolTipItem101)
        superToolTip101.MaxWidth = 210
        Me.CommandBarItem95.SuperTip = superToolTip101
        '
        'CommandBarItem96
        '
        Me.CommandBarItem96.Caption = "Vertical Lines"
        Me.CommandBarItem96.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PivotGridPrintVLines
        Me.CommandBarItem96.Enabled = False
        Me.CommandBarItem96.Id = 120
        Me.CommandBarItem96.Name = "CommandBarItem96"
        superToolTip102.FixedTooltipWidth = True
        toolTipTitleItem102.Text = "Print Vertical Lines"
        toolTipItem102.LeftIndent = 6
        toolTipItem102.Text = "Print vertical grid lines."
        superToolTip102.Items.Add(toolTipTitleItem102)
        superToolTip102.Items.Add(toolTipItem102)
        superToolTip102.MaxWidth = 210
        Me.CommandBarItem96.SuperTip = superToolTip102
        '
        'CommandBarItem97
        '
        Me.CommandBarItem97.Caption = "Horizontal Lines"
        Me.CommandBarItem97.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PivotGridPrintHLines
        Me.CommandBarItem97.Enabled = False
        Me.CommandBarItem97.Id = 121
        Me.CommandBarItem97.Name = "CommandBarItem97"
        superToolTip103.FixedTooltipWidth = True
        toolTipTitleItem103.Text = "Print Horizontal Lines"
        toolTipItem103.LeftIndent = 6
        toolTipItem103.Text = "Print horizontal grid lines."
        superToolTip103.Items.Add(toolTipTitleItem103)
        superToolTip103.Items.Add(toolTipItem103)
        superToolTip103.MaxWidth = 210
        Me.CommandBarItem97.SuperTip = superToolTip103
        '
        'CommandBarItem98
        '
        Me.CommandBarItem98.Caption = "Data Headers"
        Me.CommandBarItem98.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PivotGridPrintDataHeaders
        Me.CommandBarItem98.Enabled = False
        Me.CommandBarItem98.Id = 122
        Me.CommandBarItem98.Name = "CommandBarItem98"
        superToolTip104.FixedTooltipWidth = True
        toolTipTitleItem104.Text = "Print Data Headers"
        toolTipItem104.LeftIndent = 6
        toolTipItem104.Text = "Print data field headers."
        superToolTip104.Items.Add(toolTipTitleItem104)
        superToolTip104.Items.Add(toolTipItem104)
        superToolTip104.MaxWidth = 210
        Me.CommandBarItem98.SuperTip = superToolTip104
        '
        'CommandBarItem99
        '
        Me.CommandBarItem99.Caption = "Column Headers"
        Me.CommandBarItem99.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PivotGridPrintColumnHeaders
        Me.CommandBarItem99.Enabled = False
        Me.CommandBarItem99.Id = 123
        Me.CommandBarItem99.Name = "CommandBarItem99"
        superToolTip105.FixedTooltipWidth = True
        toolTipTitleItem105.Text = "Print Column Headers"
        toolTipItem105.LeftIndent = 6
        toolTipItem105.Text = "Print column field headers."
        superToolTip105.Items.Add(toolTipTitleItem105)
        superToolTip105.Items.Add(toolTipItem105)
        superToolTip105.MaxWidth = 210
        Me.CommandBarItem99.SuperTip = superToolTip105
        '
        'CommandBarItem100
        '
        Me.CommandBarItem100.Caption = "Row Headers"
        Me.CommandBarItem100.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PivotGridPrintRowHeaders
        Me.CommandBarItem100.Enabled = False
        Me.CommandBarItem100.Id = 124
        Me.CommandBarItem100.Name = "CommandBarItem100"
        superToolTip106.FixedTooltipWidth = True
        toolTipTitleItem106.Text = "Print Row Headers"
        toolTipItem106.LeftIndent = 6
        toolTipItem106.Text = "Print row field headers."
        superToolTip106.Items.Add(toolTipTitleItem106)
        superToolTip106.Items.Add(toolTipItem106)
        superToolTip106.MaxWidth = 210
        Me.CommandBarItem100.SuperTip = superToolTip106
        '
        'CommandBarItem101
        '
        Me.CommandBarItem101.Caption = "Column Area On Every Page"
        Me.CommandBarItem101.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PivotGridPrintColumnRepeatHeader
        Me.CommandBarItem101.Enabled = False
        Me.CommandBarItem101.Id = 125
        Me.CommandBarItem101.Name = "CommandBarItem101"
        Me.CommandBarItem101.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        superToolTip107.FixedTooltipWidth = True
        toolTipTitleItem107.Text = "Print Column Area On Every Page"
        toolTipItem107.LeftIndent = 6
        toolTipItem107.Text = "Print column area on every page."
        superToolTip107.Items.Add(toolTipTitleItem107)
        superToolTip107.Items.Add(toolTipItem107)
        superToolTip107.MaxWidth = 210
        Me.CommandBarItem101.SuperTip = superToolTip107
        '
        'CommandBarItem102
        '
        Me.CommandBarItem102.Caption = "Row Area On Every Page"
        Me.CommandBarItem102.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PivotGridPrintRowRepeatHeader
        Me.CommandBarItem102.Enabled = False
        Me.CommandBarItem102.Id = 126
        Me.CommandBarItem102.Name = "CommandBarItem102"
        Me.CommandBarItem102.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        superToolTip108.FixedTooltipWidth = True
        toolTipTitleItem108.Text = "Print Row Area On Every Page"
        toolTipItem108.LeftIndent = 6
        toolTipItem108.Text = "Print row area on every page."
        superToolTip108.Items.Add(toolTipTitleItem108)
        superToolTip108.Items.Add(toolTipItem108)
        superToolTip108.MaxWidth = 210
        Me.CommandBarItem102.SuperTip = superToolTip108
        '
        'CommandBarItem103
        '
        Me.CommandBarItem103.Caption = "Load..."
        Me.CommandBarItem103.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.LoadXMLDialog
        Me.CommandBarItem103.Enabled = False
        Me.CommandBarItem103.Id = 127
        Me.CommandBarItem103.Name = "CommandBarItem103"
        Me.CommandBarItem103.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        superToolTip109.FixedTooltipWidth = True
        toolTipTitleItem109.Text = "Load"
        toolTipItem109.LeftIndent = 6
        toolTipItem109.Text = "Load a chart from an XML file."
        superToolTip109.Items.Add(toolTipTitleItem109)
        superToolTip109.Items.Add(toolTipItem109)
        superToolTip109.MaxWidth = 210
        Me.CommandBarItem103.SuperTip = superToolTip109
        '
        'CommandBarItem104
        '
        Me.CommandBarItem104.Caption = "Save..."
        Me.CommandBarItem104.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SaveXMLDialog
        Me.CommandBarItem104.Enabled = False
        Me.CommandBarItem104.Id = 128
        Me.CommandBarItem104.Name = "CommandBarItem104"
        Me.CommandBarItem104.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText

    End Sub

End Class
