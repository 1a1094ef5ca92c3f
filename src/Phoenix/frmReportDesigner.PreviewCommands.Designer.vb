Partial Class frmReportDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
    Dim superToolTip31 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem41 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem41 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip32 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem42 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem42 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip33 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem43 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem43 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip34 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem44 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem44 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip35 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem45 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem45 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip36 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem46 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem46 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip37 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem47 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem47 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip38 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem48 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem48 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip39 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem49 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem49 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip40 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem50 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem50 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip41 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem51 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem51 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip42 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem52 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem52 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip43 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem53 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem53 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip44 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem54 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem54 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip45 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem55 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem55 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip46 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem56 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem56 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip47 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem57 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem57 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip48 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem58 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem58 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip49 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem59 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem59 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip50 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem60 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem60 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip51 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem61 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem61 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip52 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem62 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem62 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip53 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem63 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem63 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip54 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem64 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem64 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip55 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem65 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem65 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip56 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem66 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem66 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip57 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem67 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem67 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip58 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem68 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem68 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip59 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem69 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem69 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip60 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem70 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem70 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip61 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem71 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem71 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip62 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem72 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem72 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip63 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem73 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem73 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip64 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem74 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem74 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip65 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem75 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem75 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip66 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem76 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem76 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip67 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem77 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem77 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip68 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem78 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem78 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip69 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem79 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem79 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip70 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem80 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem80 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip71 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem81 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem81 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    Dim superToolTip72 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
    Dim toolTipTitleItem82 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
    Dim toolTipItem82 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
    '
    'PrintPreviewBarItem9
    '
    Me.PrintPreviewBarItem9.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PageSetup
    Me.PrintPreviewBarItem9.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem9.Enabled = False
    Me.PrintPreviewBarItem9.Id = 181
    Me.PrintPreviewBarItem9.Name = "PrintPreviewBarItem9"
    superToolTip31.FixedTooltipWidth = True
    toolTipTitleItem41.Text = "Page Setup"
    toolTipItem41.LeftIndent = 6
    toolTipItem41.Text = "Show the Page Setup dialog."
    superToolTip31.Items.Add(toolTipTitleItem41)
    superToolTip31.Items.Add(toolTipItem41)
    superToolTip31.MaxWidth = 210
    Me.PrintPreviewBarItem9.SuperTip = superToolTip31
    '
    'PrintPreviewBarItem11
    '
    Me.PrintPreviewBarItem11.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
    Me.PrintPreviewBarItem11.Caption = "Scale"
    Me.PrintPreviewBarItem11.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Scale
    Me.PrintPreviewBarItem11.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem11.Enabled = False
    Me.PrintPreviewBarItem11.Id = 183
    Me.PrintPreviewBarItem11.Name = "PrintPreviewBarItem11"
    superToolTip32.FixedTooltipWidth = True
    toolTipTitleItem42.Text = "Scale"
    toolTipItem42.LeftIndent = 6
    toolTipItem42.Text = "Stretch or shrink the printed output to a percentage of its actual size."
    superToolTip32.Items.Add(toolTipTitleItem42)
    superToolTip32.Items.Add(toolTipItem42)
    superToolTip32.MaxWidth = 210
    Me.PrintPreviewBarItem11.SuperTip = superToolTip32
    '
    'PrintPreviewBarItem12
    '
    Me.PrintPreviewBarItem12.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.PrintPreviewBarItem12.Caption = "Pointer"
    Me.PrintPreviewBarItem12.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Pointer
    Me.PrintPreviewBarItem12.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem12.Enabled = False
    Me.PrintPreviewBarItem12.GroupIndex = 1
    Me.PrintPreviewBarItem12.Id = 184
    Me.PrintPreviewBarItem12.Name = "PrintPreviewBarItem12"
    Me.PrintPreviewBarItem12.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
    superToolTip33.FixedTooltipWidth = True
    toolTipTitleItem43.Text = "Mouse Pointer"
    toolTipItem43.LeftIndent = 6
    toolTipItem43.Text = "Show the mouse pointer."
    superToolTip33.Items.Add(toolTipTitleItem43)
    superToolTip33.Items.Add(toolTipItem43)
    superToolTip33.MaxWidth = 210
    Me.PrintPreviewBarItem12.SuperTip = superToolTip33
    '
    'PrintPreviewBarItem13
    '
    Me.PrintPreviewBarItem13.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.PrintPreviewBarItem13.Caption = "Hand Tool"
    Me.PrintPreviewBarItem13.Command = DevExpress.XtraPrinting.PrintingSystemCommand.HandTool
    Me.PrintPreviewBarItem13.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem13.Enabled = False
    Me.PrintPreviewBarItem13.GroupIndex = 1
    Me.PrintPreviewBarItem13.Id = 185
    Me.PrintPreviewBarItem13.Name = "PrintPreviewBarItem13"
    Me.PrintPreviewBarItem13.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
    superToolTip34.FixedTooltipWidth = True
    toolTipTitleItem44.Text = "Hand Tool"
    toolTipItem44.LeftIndent = 6
    toolTipItem44.Text = "Invoke the Hand tool to manually scroll through pages."
    superToolTip34.Items.Add(toolTipTitleItem44)
    superToolTip34.Items.Add(toolTipItem44)
    superToolTip34.MaxWidth = 210
    Me.PrintPreviewBarItem13.SuperTip = superToolTip34
    '
    'PrintPreviewBarItem14
    '
    Me.PrintPreviewBarItem14.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.PrintPreviewBarItem14.Caption = "Magnifier"
    Me.PrintPreviewBarItem14.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Magnifier
    Me.PrintPreviewBarItem14.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem14.Enabled = False
    Me.PrintPreviewBarItem14.GroupIndex = 1
    Me.PrintPreviewBarItem14.Id = 186
    Me.PrintPreviewBarItem14.Name = "PrintPreviewBarItem14"
    Me.PrintPreviewBarItem14.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
    superToolTip35.FixedTooltipWidth = True
    toolTipTitleItem45.Text = "Magnifier"
    toolTipItem45.LeftIndent = 6
    toolTipItem45.Text = "Invoke the Magnifier tool." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Clicking o" & _
        "nce on a document zooms it so that a single page becomes entirely visible, while" & _
        " clicking another time zooms it to 100% of the normal size."
    superToolTip35.Items.Add(toolTipTitleItem45)
    superToolTip35.Items.Add(toolTipItem45)
    superToolTip35.MaxWidth = 210
    Me.PrintPreviewBarItem14.SuperTip = superToolTip35
    '
    'PrintPreviewBarItem15
    '
    Me.PrintPreviewBarItem15.Caption = "Zoom Out"
    Me.PrintPreviewBarItem15.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ZoomOut
    Me.PrintPreviewBarItem15.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem15.Enabled = False
    Me.PrintPreviewBarItem15.Id = 187
    Me.PrintPreviewBarItem15.Name = "PrintPreviewBarItem15"
    superToolTip36.FixedTooltipWidth = True
    toolTipTitleItem46.Text = "Zoom Out"
    toolTipItem46.LeftIndent = 6
    toolTipItem46.Text = "Zoom out to see more of the page at a reduced size."
    superToolTip36.Items.Add(toolTipTitleItem46)
    superToolTip36.Items.Add(toolTipItem46)
    superToolTip36.MaxWidth = 210
    Me.PrintPreviewBarItem15.SuperTip = superToolTip36
    '
    'PrintPreviewBarItem16
    '
    Me.PrintPreviewBarItem16.Caption = "Zoom In"
    Me.PrintPreviewBarItem16.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ZoomIn
    Me.PrintPreviewBarItem16.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem16.Enabled = False
    Me.PrintPreviewBarItem16.Id = 188
    Me.PrintPreviewBarItem16.Name = "PrintPreviewBarItem16"
    superToolTip37.FixedTooltipWidth = True
    toolTipTitleItem47.Text = "Zoom In"
    toolTipItem47.LeftIndent = 6
    toolTipItem47.Text = "Zoom in to get a close-up view of the document."
    superToolTip37.Items.Add(toolTipTitleItem47)
    superToolTip37.Items.Add(toolTipItem47)
    superToolTip37.MaxWidth = 210
    Me.PrintPreviewBarItem16.SuperTip = superToolTip37
    '
    'PrintPreviewBarItem17
    '
    Me.PrintPreviewBarItem17.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
    Me.PrintPreviewBarItem17.Caption = "Zoom"
    Me.PrintPreviewBarItem17.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Zoom
    Me.PrintPreviewBarItem17.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem17.Enabled = False
    Me.PrintPreviewBarItem17.Id = 189
    Me.PrintPreviewBarItem17.Name = "PrintPreviewBarItem17"
    superToolTip38.FixedTooltipWidth = True
    toolTipTitleItem48.Text = "Zoom"
    toolTipItem48.LeftIndent = 6
    toolTipItem48.Text = "Change the zoom level of the document preview."
    superToolTip38.Items.Add(toolTipTitleItem48)
    superToolTip38.Items.Add(toolTipItem48)
    superToolTip38.MaxWidth = 210
    Me.PrintPreviewBarItem17.SuperTip = superToolTip38
    '
    'PrintPreviewBarItem18
    '
    Me.PrintPreviewBarItem18.Caption = "First Page"
    Me.PrintPreviewBarItem18.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowFirstPage
    Me.PrintPreviewBarItem18.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem18.Enabled = False
    Me.PrintPreviewBarItem18.Id = 190
    Me.PrintPreviewBarItem18.Name = "PrintPreviewBarItem18"
    superToolTip39.FixedTooltipWidth = True
    toolTipTitleItem49.Text = "First Page (Home)"
    toolTipItem49.LeftIndent = 6
    toolTipItem49.Text = "Navigate to the first page of the document."
    superToolTip39.Items.Add(toolTipTitleItem49)
    superToolTip39.Items.Add(toolTipItem49)
    superToolTip39.MaxWidth = 210
    Me.PrintPreviewBarItem18.SuperTip = superToolTip39
    '
    'PrintPreviewBarItem19
    '
    Me.PrintPreviewBarItem19.Caption = "Previous Page"
    Me.PrintPreviewBarItem19.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowPrevPage
    Me.PrintPreviewBarItem19.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem19.Enabled = False
    Me.PrintPreviewBarItem19.Id = 191
    Me.PrintPreviewBarItem19.Name = "PrintPreviewBarItem19"
    superToolTip40.FixedTooltipWidth = True
    toolTipTitleItem50.Text = "Previous Page (Left Arrow)"
    toolTipItem50.LeftIndent = 6
    toolTipItem50.Text = "Navigate to the previous page of the document."
    superToolTip40.Items.Add(toolTipTitleItem50)
    superToolTip40.Items.Add(toolTipItem50)
    superToolTip40.MaxWidth = 210
    Me.PrintPreviewBarItem19.SuperTip = superToolTip40
    '
    'PrintPreviewBarItem20
    '
    Me.PrintPreviewBarItem20.Caption = "Next  Page "
    Me.PrintPreviewBarItem20.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowNextPage
    Me.PrintPreviewBarItem20.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem20.Enabled = False
    Me.PrintPreviewBarItem20.Id = 192
    Me.PrintPreviewBarItem20.Name = "PrintPreviewBarItem20"
    superToolTip41.FixedTooltipWidth = True
    toolTipTitleItem51.Text = "Next Page (Right Arrow)"
    toolTipItem51.LeftIndent = 6
    toolTipItem51.Text = "Navigate to the next page of the document."
    superToolTip41.Items.Add(toolTipTitleItem51)
    superToolTip41.Items.Add(toolTipItem51)
    superToolTip41.MaxWidth = 210
    Me.PrintPreviewBarItem20.SuperTip = superToolTip41
    '
    'PrintPreviewBarItem21
    '
    Me.PrintPreviewBarItem21.Caption = "Last  Page "
    Me.PrintPreviewBarItem21.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ShowLastPage
    Me.PrintPreviewBarItem21.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem21.Enabled = False
    Me.PrintPreviewBarItem21.Id = 193
    Me.PrintPreviewBarItem21.Name = "PrintPreviewBarItem21"
    superToolTip42.FixedTooltipWidth = True
    toolTipTitleItem52.Text = "Last Page (End)"
    toolTipItem52.LeftIndent = 6
    toolTipItem52.Text = "Navigate to the last page of the document."
    superToolTip42.Items.Add(toolTipTitleItem52)
    superToolTip42.Items.Add(toolTipItem52)
    superToolTip42.MaxWidth = 210
    Me.PrintPreviewBarItem21.SuperTip = superToolTip42
    '
    'PrintPreviewBarItem22
    '
    Me.PrintPreviewBarItem22.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
    Me.PrintPreviewBarItem22.Caption = "Many Pages"
    Me.PrintPreviewBarItem22.Command = DevExpress.XtraPrinting.PrintingSystemCommand.MultiplePages
    Me.PrintPreviewBarItem22.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem22.Enabled = False
    Me.PrintPreviewBarItem22.Id = 194
    Me.PrintPreviewBarItem22.Name = "PrintPreviewBarItem22"
    superToolTip43.FixedTooltipWidth = True
    toolTipTitleItem53.Text = "View Many Pages"
    toolTipItem53.LeftIndent = 6
    toolTipItem53.Text = "Choose the page layout to arrange the document pages in preview."
    superToolTip43.Items.Add(toolTipTitleItem53)
    superToolTip43.Items.Add(toolTipItem53)
    superToolTip43.MaxWidth = 210
    Me.PrintPreviewBarItem22.SuperTip = superToolTip43
    '
    'PrintPreviewBarItem23
    '
    Me.PrintPreviewBarItem23.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
    Me.PrintPreviewBarItem23.Caption = "Page Color"
    Me.PrintPreviewBarItem23.Command = DevExpress.XtraPrinting.PrintingSystemCommand.FillBackground
    Me.PrintPreviewBarItem23.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem23.Enabled = False
    Me.PrintPreviewBarItem23.Id = 195
    Me.PrintPreviewBarItem23.Name = "PrintPreviewBarItem23"
    superToolTip44.FixedTooltipWidth = True
    toolTipTitleItem54.Text = "Background Color"
    toolTipItem54.LeftIndent = 6
    toolTipItem54.Text = "Choose a color for the background of the document pages."
    superToolTip44.Items.Add(toolTipTitleItem54)
    superToolTip44.Items.Add(toolTipItem54)
    superToolTip44.MaxWidth = 210
    Me.PrintPreviewBarItem23.SuperTip = superToolTip44
    '
    'PrintPreviewBarItem24
    '
    Me.PrintPreviewBarItem24.Caption = "Watermark"
    Me.PrintPreviewBarItem24.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Watermark
    Me.PrintPreviewBarItem24.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem24.Enabled = False
    Me.PrintPreviewBarItem24.Id = 196
    Me.PrintPreviewBarItem24.Name = "PrintPreviewBarItem24"
    superToolTip45.FixedTooltipWidth = True
    toolTipTitleItem55.Text = "Watermark"
    toolTipItem55.LeftIndent = 6
    toolTipItem55.Text = "Insert ghosted text or image behind the content of a page." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This is often " & _
        "used to indicate that a document is to be treated specially."
    superToolTip45.Items.Add(toolTipTitleItem55)
    superToolTip45.Items.Add(toolTipItem55)
    superToolTip45.MaxWidth = 210
    Me.PrintPreviewBarItem24.SuperTip = superToolTip45
    '
    'PrintPreviewBarItem25
    '
    Me.PrintPreviewBarItem25.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
    Me.PrintPreviewBarItem25.Caption = "Export To"
    Me.PrintPreviewBarItem25.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportFile
    Me.PrintPreviewBarItem25.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem25.Enabled = False
    Me.PrintPreviewBarItem25.Id = 197
    Me.PrintPreviewBarItem25.Name = "PrintPreviewBarItem25"
    superToolTip46.FixedTooltipWidth = True
    toolTipTitleItem56.Text = "Export To..."
    toolTipItem56.LeftIndent = 6
    toolTipItem56.Text = "Export the current document in one of the available formats, and save it to the f" & _
        "ile on a disk."
    superToolTip46.Items.Add(toolTipTitleItem56)
    superToolTip46.Items.Add(toolTipItem56)
    superToolTip46.MaxWidth = 210
    Me.PrintPreviewBarItem25.SuperTip = superToolTip46
    '
    'PrintPreviewBarItem26
    '
    Me.PrintPreviewBarItem26.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
    Me.PrintPreviewBarItem26.Caption = "E-Mail As"
    Me.PrintPreviewBarItem26.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendFile
    Me.PrintPreviewBarItem26.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem26.Enabled = False
    Me.PrintPreviewBarItem26.Id = 198
    Me.PrintPreviewBarItem26.Name = "PrintPreviewBarItem26"
    superToolTip47.FixedTooltipWidth = True
    toolTipTitleItem57.Text = "E-Mail As..."
    toolTipItem57.LeftIndent = 6
    toolTipItem57.Text = "Export the current document in one of the available formats, and attach it to the" & _
        " e-mail."
    superToolTip47.Items.Add(toolTipTitleItem57)
    superToolTip47.Items.Add(toolTipItem57)
    superToolTip47.MaxWidth = 210
    Me.PrintPreviewBarItem26.SuperTip = superToolTip47
    '
    'PrintPreviewBarItem27
    '
    Me.PrintPreviewBarItem27.Caption = "Close"
    Me.PrintPreviewBarItem27.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ClosePreview
    Me.PrintPreviewBarItem27.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem27.Enabled = False
    Me.PrintPreviewBarItem27.Id = 199
    Me.PrintPreviewBarItem27.Name = "PrintPreviewBarItem27"
    superToolTip48.FixedTooltipWidth = True
    toolTipTitleItem58.Text = "Close Print Preview"
    toolTipItem58.LeftIndent = 6
    toolTipItem58.Text = "Close Print Preview of the document."
    superToolTip48.Items.Add(toolTipTitleItem58)
    superToolTip48.Items.Add(toolTipItem58)
    superToolTip48.MaxWidth = 210
    Me.PrintPreviewBarItem27.SuperTip = superToolTip48
    '
    'PrintPreviewBarItem28
    '
    Me.PrintPreviewBarItem28.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
    Me.PrintPreviewBarItem28.Caption = "Orientation"
    Me.PrintPreviewBarItem28.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PageOrientation
    Me.PrintPreviewBarItem28.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem28.Enabled = False
    Me.PrintPreviewBarItem28.Id = 200
    Me.PrintPreviewBarItem28.Name = "PrintPreviewBarItem28"
    superToolTip49.FixedTooltipWidth = True
    toolTipTitleItem59.Text = "Page Orientation"
    toolTipItem59.LeftIndent = 6
    toolTipItem59.Text = "Switch the pages between portrait and landscape layouts."
    superToolTip49.Items.Add(toolTipTitleItem59)
    superToolTip49.Items.Add(toolTipItem59)
    superToolTip49.MaxWidth = 210
    Me.PrintPreviewBarItem28.SuperTip = superToolTip49
    '
    'PrintPreviewBarItem29
    '
    Me.PrintPreviewBarItem29.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
    Me.PrintPreviewBarItem29.Caption = "Size"
    Me.PrintPreviewBarItem29.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PaperSize
    Me.PrintPreviewBarItem29.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem29.Enabled = False
    Me.PrintPreviewBarItem29.Id = 201
    Me.PrintPreviewBarItem29.Name = "PrintPreviewBarItem29"
    superToolTip50.FixedTooltipWidth = True
    toolTipTitleItem60.Text = "Page Size"
    toolTipItem60.LeftIndent = 6
    toolTipItem60.Text = "Choose the paper size of the document."
    superToolTip50.Items.Add(toolTipTitleItem60)
    superToolTip50.Items.Add(toolTipItem60)
    superToolTip50.MaxWidth = 210
    Me.PrintPreviewBarItem29.SuperTip = superToolTip50
    '
    'PrintPreviewBarItem30
    '
    Me.PrintPreviewBarItem30.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
    Me.PrintPreviewBarItem30.Caption = "Margins"
    Me.PrintPreviewBarItem30.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PageMargins
    Me.PrintPreviewBarItem30.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem30.Enabled = False
    Me.PrintPreviewBarItem30.Id = 202
    Me.PrintPreviewBarItem30.Name = "PrintPreviewBarItem30"
    superToolTip51.FixedTooltipWidth = True
    toolTipTitleItem61.Text = "Page Margins"
    toolTipItem61.LeftIndent = 6
    toolTipItem61.Text = "Select the margin sizes for the entire document." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To apply sp" & _
        "ecific margin sizes to the document, click Custom Margins."
    superToolTip51.Items.Add(toolTipTitleItem61)
    superToolTip51.Items.Add(toolTipItem61)
    superToolTip51.MaxWidth = 210
    Me.PrintPreviewBarItem30.SuperTip = superToolTip51
    '
    'PrintPreviewBarItem31
    '
    Me.PrintPreviewBarItem31.Caption = "PDF File"
    Me.PrintPreviewBarItem31.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendPdf
    Me.PrintPreviewBarItem31.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem31.Enabled = False
    Me.PrintPreviewBarItem31.Id = 203
    Me.PrintPreviewBarItem31.Name = "PrintPreviewBarItem31"
    superToolTip52.FixedTooltipWidth = True
    toolTipTitleItem62.Text = "E-Mail As PDF"
    toolTipItem62.LeftIndent = 6
    toolTipItem62.Text = "Export the document to PDF and attach it to the e-mail."
    superToolTip52.Items.Add(toolTipTitleItem62)
    superToolTip52.Items.Add(toolTipItem62)
    superToolTip52.MaxWidth = 210
    Me.PrintPreviewBarItem31.SuperTip = superToolTip52
    '
    'PrintPreviewBarItem32
    '
    Me.PrintPreviewBarItem32.Caption = "Text File"
    Me.PrintPreviewBarItem32.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendTxt
    Me.PrintPreviewBarItem32.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem32.Enabled = False
    Me.PrintPreviewBarItem32.Id = 204
    Me.PrintPreviewBarItem32.Name = "PrintPreviewBarItem32"
    superToolTip53.FixedTooltipWidth = True
    toolTipTitleItem63.Text = "E-Mail As Text"
    toolTipItem63.LeftIndent = 6
    toolTipItem63.Text = "Export the document to Text and attach it to the e-mail."
    superToolTip53.Items.Add(toolTipTitleItem63)
    superToolTip53.Items.Add(toolTipItem63)
    superToolTip53.MaxWidth = 210
    Me.PrintPreviewBarItem32.SuperTip = superToolTip53
    '
    'PrintPreviewBarItem33
    '
    Me.PrintPreviewBarItem33.Caption = "CSV File"
    Me.PrintPreviewBarItem33.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendCsv
    Me.PrintPreviewBarItem33.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem33.Enabled = False
    Me.PrintPreviewBarItem33.Id = 205
    Me.PrintPreviewBarItem33.Name = "PrintPreviewBarItem33"
    superToolTip54.FixedTooltipWidth = True
    toolTipTitleItem64.Text = "E-Mail As CSV"
    toolTipItem64.LeftIndent = 6
    toolTipItem64.Text = "Export the document to CSV and attach it to the e-mail."
    superToolTip54.Items.Add(toolTipTitleItem64)
    superToolTip54.Items.Add(toolTipItem64)
    superToolTip54.MaxWidth = 210
    Me.PrintPreviewBarItem33.SuperTip = superToolTip54
    '
    'PrintPreviewBarItem34
    '
    Me.PrintPreviewBarItem34.Caption = "MHT File"
    Me.PrintPreviewBarItem34.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendMht
    Me.PrintPreviewBarItem34.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem34.Enabled = False
    Me.PrintPreviewBarItem34.Id = 206
    Me.PrintPreviewBarItem34.Name = "PrintPreviewBarItem34"
    superToolTip55.FixedTooltipWidth = True
    toolTipTitleItem65.Text = "E-Mail As MHT"
    toolTipItem65.LeftIndent = 6
    toolTipItem65.Text = "Export the document to MHT and attach it to the e-mail."
    superToolTip55.Items.Add(toolTipTitleItem65)
    superToolTip55.Items.Add(toolTipItem65)
    superToolTip55.MaxWidth = 210
    Me.PrintPreviewBarItem34.SuperTip = superToolTip55
    '
    'PrintPreviewBarItem35
    '
    Me.PrintPreviewBarItem35.Caption = "XLS File"
    Me.PrintPreviewBarItem35.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendXls
    Me.PrintPreviewBarItem35.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem35.Enabled = False
    Me.PrintPreviewBarItem35.Id = 207
    Me.PrintPreviewBarItem35.Name = "PrintPreviewBarItem35"
    superToolTip56.FixedTooltipWidth = True
    toolTipTitleItem66.Text = "E-Mail As XLS"
    toolTipItem66.LeftIndent = 6
    toolTipItem66.Text = "Export the document to XLS and attach it to the e-mail."
    superToolTip56.Items.Add(toolTipTitleItem66)
    superToolTip56.Items.Add(toolTipItem66)
    superToolTip56.MaxWidth = 210
    Me.PrintPreviewBarItem35.SuperTip = superToolTip56
    '
    'PrintPreviewBarItem36
    '
    Me.PrintPreviewBarItem36.Caption = "XLSX File"
    Me.PrintPreviewBarItem36.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendXlsx
    Me.PrintPreviewBarItem36.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem36.Enabled = False
    Me.PrintPreviewBarItem36.Id = 208
    Me.PrintPreviewBarItem36.Name = "PrintPreviewBarItem36"
    superToolTip57.FixedTooltipWidth = True
    toolTipTitleItem67.Text = "E-Mail As XLSX"
    toolTipItem67.LeftIndent = 6
    toolTipItem67.Text = "Export the document to XLSX and attach it to the e-mail."
    superToolTip57.Items.Add(toolTipTitleItem67)
    superToolTip57.Items.Add(toolTipItem67)
    superToolTip57.MaxWidth = 210
    Me.PrintPreviewBarItem36.SuperTip = superToolTip57
    '
    'PrintPreviewBarItem37
    '
    Me.PrintPreviewBarItem37.Caption = "RTF File"
    Me.PrintPreviewBarItem37.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendRtf
    Me.PrintPreviewBarItem37.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem37.Enabled = False
    Me.PrintPreviewBarItem37.Id = 209
    Me.PrintPreviewBarItem37.Name = "PrintPreviewBarItem37"
    superToolTip58.FixedTooltipWidth = True
    toolTipTitleItem68.Text = "E-Mail As RTF"
    toolTipItem68.LeftIndent = 6
    toolTipItem68.Text = "Export the document to RTF and attach it to the e-mail."
    superToolTip58.Items.Add(toolTipTitleItem68)
    superToolTip58.Items.Add(toolTipItem68)
    superToolTip58.MaxWidth = 210
    Me.PrintPreviewBarItem37.SuperTip = superToolTip58
    '
    'PrintPreviewBarItem38
    '
    Me.PrintPreviewBarItem38.Caption = "DOCX File"
    Me.PrintPreviewBarItem38.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendDocx
    Me.PrintPreviewBarItem38.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem38.Enabled = False
    Me.PrintPreviewBarItem38.Id = 210
    Me.PrintPreviewBarItem38.Name = "PrintPreviewBarItem38"
    superToolTip59.FixedTooltipWidth = True
    toolTipTitleItem69.Text = "E-Mail As DOCX"
    toolTipItem69.LeftIndent = 6
    toolTipItem69.Text = "Export the document to DOCX and attach it to the e-mail."
    superToolTip59.Items.Add(toolTipTitleItem69)
    superToolTip59.Items.Add(toolTipItem69)
    superToolTip59.MaxWidth = 210
    Me.PrintPreviewBarItem38.SuperTip = superToolTip59
    '
    'PrintPreviewBarItem39
    '
    Me.PrintPreviewBarItem39.Caption = "Image File"
    Me.PrintPreviewBarItem39.Command = DevExpress.XtraPrinting.PrintingSystemCommand.SendGraphic
    Me.PrintPreviewBarItem39.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem39.Enabled = False
    Me.PrintPreviewBarItem39.Id = 211
    Me.PrintPreviewBarItem39.Name = "PrintPreviewBarItem39"
    superToolTip60.FixedTooltipWidth = True
    toolTipTitleItem70.Text = "E-Mail As Image"
    toolTipItem70.LeftIndent = 6
    toolTipItem70.Text = "Export the document to Image and attach it to the e-mail."
    superToolTip60.Items.Add(toolTipTitleItem70)
    superToolTip60.Items.Add(toolTipItem70)
    superToolTip60.MaxWidth = 210
    Me.PrintPreviewBarItem39.SuperTip = superToolTip60
    '
    'PrintPreviewBarItem40
    '
    Me.PrintPreviewBarItem40.Caption = "PDF File"
    Me.PrintPreviewBarItem40.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportPdf
    Me.PrintPreviewBarItem40.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem40.Enabled = False
    Me.PrintPreviewBarItem40.Id = 212
    Me.PrintPreviewBarItem40.Name = "PrintPreviewBarItem40"
    superToolTip61.FixedTooltipWidth = True
    toolTipTitleItem71.Text = "Export to PDF"
    toolTipItem71.LeftIndent = 6
    toolTipItem71.Text = "Export the document to PDF and save it to the file on a disk."
    superToolTip61.Items.Add(toolTipTitleItem71)
    superToolTip61.Items.Add(toolTipItem71)
    superToolTip61.MaxWidth = 210
    Me.PrintPreviewBarItem40.SuperTip = superToolTip61
    '
    'PrintPreviewBarItem41
    '
    Me.PrintPreviewBarItem41.Caption = "HTML File"
    Me.PrintPreviewBarItem41.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportHtm
    Me.PrintPreviewBarItem41.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem41.Enabled = False
    Me.PrintPreviewBarItem41.Id = 213
    Me.PrintPreviewBarItem41.Name = "PrintPreviewBarItem41"
    superToolTip62.FixedTooltipWidth = True
    toolTipTitleItem72.Text = "Export to HTML"
    toolTipItem72.LeftIndent = 6
    toolTipItem72.Text = "Export the document to HTML and save it to the file on a disk."
    superToolTip62.Items.Add(toolTipTitleItem72)
    superToolTip62.Items.Add(toolTipItem72)
    superToolTip62.MaxWidth = 210
    Me.PrintPreviewBarItem41.SuperTip = superToolTip62
    '
    'PrintPreviewBarItem42
    '
    Me.PrintPreviewBarItem42.Caption = "Text File"
    Me.PrintPreviewBarItem42.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportTxt
    Me.PrintPreviewBarItem42.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem42.Enabled = False
    Me.PrintPreviewBarItem42.Id = 214
    Me.PrintPreviewBarItem42.Name = "PrintPreviewBarItem42"
    superToolTip63.FixedTooltipWidth = True
    toolTipTitleItem73.Text = "Export to Text"
    toolTipItem73.LeftIndent = 6
    toolTipItem73.Text = "Export the document to Text and save it to the file on a disk."
    superToolTip63.Items.Add(toolTipTitleItem73)
    superToolTip63.Items.Add(toolTipItem73)
    superToolTip63.MaxWidth = 210
    Me.PrintPreviewBarItem42.SuperTip = superToolTip63
    '
    'PrintPreviewBarItem43
    '
    Me.PrintPreviewBarItem43.Caption = "CSV File"
    Me.PrintPreviewBarItem43.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportCsv
    Me.PrintPreviewBarItem43.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem43.Enabled = False
    Me.PrintPreviewBarItem43.Id = 215
    Me.PrintPreviewBarItem43.Name = "PrintPreviewBarItem43"
    superToolTip64.FixedTooltipWidth = True
    toolTipTitleItem74.Text = "Export to CSV"
    toolTipItem74.LeftIndent = 6
    toolTipItem74.Text = "Export the document to CSV and save it to the file on a disk."
    superToolTip64.Items.Add(toolTipTitleItem74)
    superToolTip64.Items.Add(toolTipItem74)
    superToolTip64.MaxWidth = 210
    Me.PrintPreviewBarItem43.SuperTip = superToolTip64
    '
    'PrintPreviewBarItem44
    '
    Me.PrintPreviewBarItem44.Caption = "MHT File"
    Me.PrintPreviewBarItem44.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportMht
    Me.PrintPreviewBarItem44.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem44.Enabled = False
    Me.PrintPreviewBarItem44.Id = 216
    Me.PrintPreviewBarItem44.Name = "PrintPreviewBarItem44"
    superToolTip65.FixedTooltipWidth = True
    toolTipTitleItem75.Text = "Export to MHT"
    toolTipItem75.LeftIndent = 6
    toolTipItem75.Text = "Export the document to MHT and save it to the file on a disk."
    superToolTip65.Items.Add(toolTipTitleItem75)
    superToolTip65.Items.Add(toolTipItem75)
    superToolTip65.MaxWidth = 210
    Me.PrintPreviewBarItem44.SuperTip = superToolTip65
    '
    'PrintPreviewBarItem45
    '
    Me.PrintPreviewBarItem45.Caption = "XLS File"
    Me.PrintPreviewBarItem45.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportXls
    Me.PrintPreviewBarItem45.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem45.Enabled = False
    Me.PrintPreviewBarItem45.Id = 217
    Me.PrintPreviewBarItem45.Name = "PrintPreviewBarItem45"
    superToolTip66.FixedTooltipWidth = True
    toolTipTitleItem76.Text = "Export to XLS"
    toolTipItem76.LeftIndent = 6
    toolTipItem76.Text = "Export the document to XLS and save it to the file on a disk."
    superToolTip66.Items.Add(toolTipTitleItem76)
    superToolTip66.Items.Add(toolTipItem76)
    superToolTip66.MaxWidth = 210
    Me.PrintPreviewBarItem45.SuperTip = superToolTip66
    '
    'PrintPreviewBarItem46
    '
    Me.PrintPreviewBarItem46.Caption = "XLSX File"
    Me.PrintPreviewBarItem46.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportXlsx
    Me.PrintPreviewBarItem46.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem46.Enabled = False
    Me.PrintPreviewBarItem46.Id = 218
    Me.PrintPreviewBarItem46.Name = "PrintPreviewBarItem46"
    superToolTip67.FixedTooltipWidth = True
    toolTipTitleItem77.Text = "Export to XLSX"
    toolTipItem77.LeftIndent = 6
    toolTipItem77.Text = "Export the document to XLSX and save it to the file on a disk."
    superToolTip67.Items.Add(toolTipTitleItem77)
    superToolTip67.Items.Add(toolTipItem77)
    superToolTip67.MaxWidth = 210
    Me.PrintPreviewBarItem46.SuperTip = superToolTip67
    '
    'PrintPreviewBarItem47
    '
    Me.PrintPreviewBarItem47.Caption = "RTF File"
    Me.PrintPreviewBarItem47.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportRtf
    Me.PrintPreviewBarItem47.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem47.Enabled = False
    Me.PrintPreviewBarItem47.Id = 219
    Me.PrintPreviewBarItem47.Name = "PrintPreviewBarItem47"
    superToolTip68.FixedTooltipWidth = True
    toolTipTitleItem78.Text = "Export to RTF"
    toolTipItem78.LeftIndent = 6
    toolTipItem78.Text = "Export the document to RTF and save it to the file on a disk."
    superToolTip68.Items.Add(toolTipTitleItem78)
    superToolTip68.Items.Add(toolTipItem78)
    superToolTip68.MaxWidth = 210
    Me.PrintPreviewBarItem47.SuperTip = superToolTip68
    '
    'PrintPreviewBarItem48
    '
    Me.PrintPreviewBarItem48.Caption = "DOCX File"
    Me.PrintPreviewBarItem48.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportDocx
    Me.PrintPreviewBarItem48.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem48.Enabled = False
    Me.PrintPreviewBarItem48.Id = 220
    Me.PrintPreviewBarItem48.Name = "PrintPreviewBarItem48"
    superToolTip69.FixedTooltipWidth = True
    toolTipTitleItem79.Text = "Export to DOCX"
    toolTipItem79.LeftIndent = 6
    toolTipItem79.Text = "Export the document to DOCX and save it to the file on a disk."
    superToolTip69.Items.Add(toolTipTitleItem79)
    superToolTip69.Items.Add(toolTipItem79)
    superToolTip69.MaxWidth = 210
    Me.PrintPreviewBarItem48.SuperTip = superToolTip69
    '
    'PrintPreviewBarItem49
    '
    Me.PrintPreviewBarItem49.Caption = "Image File"
    Me.PrintPreviewBarItem49.Command = DevExpress.XtraPrinting.PrintingSystemCommand.ExportGraphic
    Me.PrintPreviewBarItem49.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem49.Enabled = False
    Me.PrintPreviewBarItem49.Id = 221
    Me.PrintPreviewBarItem49.Name = "PrintPreviewBarItem49"
    superToolTip70.FixedTooltipWidth = True
    toolTipTitleItem80.Text = "Export to Image"
    toolTipItem80.LeftIndent = 6
    toolTipItem80.Text = "Export the document to Image and save it to the file on a disk."
    superToolTip70.Items.Add(toolTipTitleItem80)
    superToolTip70.Items.Add(toolTipItem80)
    superToolTip70.MaxWidth = 210
    Me.PrintPreviewBarItem49.SuperTip = superToolTip70
    '
    'PrintPreviewBarItem50
    '
    Me.PrintPreviewBarItem50.Caption = "Open"
    Me.PrintPreviewBarItem50.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Open
    Me.PrintPreviewBarItem50.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem50.Enabled = False
    Me.PrintPreviewBarItem50.Id = 222
    Me.PrintPreviewBarItem50.Name = "PrintPreviewBarItem50"
    superToolTip71.FixedTooltipWidth = True
    toolTipTitleItem81.Text = "Open (Ctrl + O)"
    toolTipItem81.LeftIndent = 6
    toolTipItem81.Text = "Open a document."
    superToolTip71.Items.Add(toolTipTitleItem81)
    superToolTip71.Items.Add(toolTipItem81)
    superToolTip71.MaxWidth = 210
    Me.PrintPreviewBarItem50.SuperTip = superToolTip71
    '
    'PrintPreviewBarItem51
    '
    Me.PrintPreviewBarItem51.Caption = "Save"
    Me.PrintPreviewBarItem51.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Save
    Me.PrintPreviewBarItem51.ContextSpecifier = Me.ribbonController
    Me.PrintPreviewBarItem51.Enabled = False
    Me.PrintPreviewBarItem51.Id = 223
    Me.PrintPreviewBarItem51.Name = "PrintPreviewBarItem51"
    superToolTip72.FixedTooltipWidth = True
    toolTipTitleItem82.Text = "Save (Ctrl + S)"
    toolTipItem82.LeftIndent = 6
    toolTipItem82.Text = "Save the document."
    superToolTip72.Items.Add(toolTipTitleItem82)
    superToolTip72.Items.Add(toolTipItem82)
    superToolTip72.MaxWidth = 210
    Me.PrintPreviewBarItem51.SuperTip = superToolTip72
    '
    'PrintPreviewStaticItem1
    '
    Me.PrintPreviewStaticItem1.Caption = "Nothing"
    Me.PrintPreviewStaticItem1.Id = 0
    Me.PrintPreviewStaticItem1.LeftIndent = 1
    Me.PrintPreviewStaticItem1.Name = "PrintPreviewStaticItem1"
    Me.PrintPreviewStaticItem1.RightIndent = 1
    Me.PrintPreviewStaticItem1.Type = "PageOfPages"
    '
    'ProgressBarEditItem1
    '
    Me.ProgressBarEditItem1.Edit = Me.RepositoryItemProgressBar1
  End Sub

End Class
