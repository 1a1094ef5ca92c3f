Partial Class frmReportDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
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
        Dim SuperToolTip34 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem34 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem34 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip35 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem35 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem35 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip36 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem36 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem36 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip37 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem37 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem37 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip38 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem38 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem38 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip39 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem39 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem39 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip40 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem40 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem40 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip41 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem41 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem41 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip42 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem42 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem42 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip43 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem43 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem43 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip44 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem44 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem44 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip45 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem45 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem45 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip46 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem46 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem46 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip47 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem47 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem47 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip48 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem48 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem48 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip49 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem49 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem49 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip50 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem50 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem50 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip51 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem51 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem51 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip52 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem52 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem52 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip53 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem53 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem53 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip54 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem54 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem54 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip55 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem55 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem55 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip56 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem56 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem56 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip57 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem57 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem57 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip58 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem58 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem58 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip59 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem59 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem59 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        '
        'SuperToolTip23
        '
        SuperToolTip23.FixedTooltipWidth = True
        ToolTipTitleItem23.Text = "Save"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "Save a chart to an XML file."
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipItem23)
        SuperToolTip23.MaxWidth = 210
        CommandBarItem104.SuperTip = SuperToolTip23
        '
        'CommandBarItem105
        '
        CommandBarItem105.Caption = "Run Designer"
        CommandBarItem105.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.CustomizeChart
        CommandBarItem105.Enabled = False
        CommandBarItem105.Id = 129
        CommandBarItem105.Name = "CommandBarItem105"
        '
        'SuperToolTip24
        '
        SuperToolTip24.FixedTooltipWidth = True
        ToolTipTitleItem24.Text = "Run Designer"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "Run the Chart Designer that allows creating and editing properties of a chart an" &
    "d its elements."
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipItem24)
        SuperToolTip24.MaxWidth = 210
        CommandBarItem105.SuperTip = SuperToolTip24
        '
        'CommandBarItem106
        '
        CommandBarItem106.Caption = "Add Data Source"
        CommandBarItem106.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AddChartDataSource
        CommandBarItem106.Enabled = False
        CommandBarItem106.Id = 130
        CommandBarItem106.Name = "CommandBarItem106"
        '
        'SuperToolTip25
        '
        SuperToolTip25.FixedTooltipWidth = True
        ToolTipTitleItem25.Text = "Add Data Source"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "Set up a data source for a chart."
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipItem25)
        SuperToolTip25.MaxWidth = 210
        CommandBarItem106.SuperTip = SuperToolTip25
        '
        'CommandBarItem107
        '
        CommandBarItem107.ActAsDropDown = True
        CommandBarItem107.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        CommandBarItem107.Caption = "Palette"
        CommandBarItem107.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartPalette
        CommandBarItem107.Enabled = False
        CommandBarItem107.Id = 131
        CommandBarItem107.Name = "CommandBarItem107"
        '
        'SuperToolTip26
        '
        SuperToolTip26.FixedTooltipWidth = True
        ToolTipTitleItem26.Text = "Palette"
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "Select a palette for painting a chart's series."
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipItem26)
        SuperToolTip26.MaxWidth = 210
        CommandBarItem107.SuperTip = SuperToolTip26
        '
        'CommandBarItem108
        '
        CommandBarItem108.ActAsDropDown = True
        CommandBarItem108.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        CommandBarItem108.Caption = "Bar"
        CommandBarItem108.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartSeriesBarDropDownGroup
        CommandBarItem108.Enabled = False
        CommandBarItem108.Id = 132
        CommandBarItem108.Name = "CommandBarItem108"
        '
        'SuperToolTip27
        '
        SuperToolTip27.FixedTooltipWidth = True
        ToolTipTitleItem27.Text = "Bar Series"
        ToolTipItem27.LeftIndent = 6
        ToolTipItem27.Text = "Add a bar series to display values as vertical columns grouped by categories."
        SuperToolTip27.Items.Add(ToolTipTitleItem27)
        SuperToolTip27.Items.Add(ToolTipItem27)
        SuperToolTip27.MaxWidth = 210
        CommandBarItem108.SuperTip = SuperToolTip27
        '
        'CommandBarItem109
        '
        CommandBarItem109.ActAsDropDown = True
        CommandBarItem109.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        CommandBarItem109.Caption = "Line"
        CommandBarItem109.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartSeriesLineDropDownGroup
        CommandBarItem109.Enabled = False
        CommandBarItem109.Id = 133
        CommandBarItem109.Name = "CommandBarItem109"
        '
        'SuperToolTip28
        '
        SuperToolTip28.FixedTooltipWidth = True
        ToolTipTitleItem28.Text = "Line Series"
        ToolTipItem28.LeftIndent = 6
        ToolTipItem28.Text = "Add a line series to show line trends over time or categories."
        SuperToolTip28.Items.Add(ToolTipTitleItem28)
        SuperToolTip28.Items.Add(ToolTipItem28)
        SuperToolTip28.MaxWidth = 210
        CommandBarItem109.SuperTip = SuperToolTip28
        '
        'CommandBarItem110
        '
        CommandBarItem110.ActAsDropDown = True
        CommandBarItem110.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        CommandBarItem110.Caption = "Area"
        CommandBarItem110.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartSeriesAreaDropDownGroup
        CommandBarItem110.Enabled = False
        CommandBarItem110.Id = 134
        CommandBarItem110.Name = "CommandBarItem110"
        '
        'SuperToolTip29
        '
        SuperToolTip29.FixedTooltipWidth = True
        ToolTipTitleItem29.Text = "Area Series"
        ToolTipItem29.LeftIndent = 6
        ToolTipItem29.Text = "Add an area series to display values as a filled area with peaks and hollows."
        SuperToolTip29.Items.Add(ToolTipTitleItem29)
        SuperToolTip29.Items.Add(ToolTipItem29)
        SuperToolTip29.MaxWidth = 210
        CommandBarItem110.SuperTip = SuperToolTip29
        '
        'CommandBarItem111
        '
        CommandBarItem111.ActAsDropDown = True
        CommandBarItem111.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        CommandBarItem111.Caption = "Range"
        CommandBarItem111.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartSeriesRangeDropDownGroup
        CommandBarItem111.Enabled = False
        CommandBarItem111.Id = 135
        CommandBarItem111.Name = "CommandBarItem111"
        '
        'SuperToolTip30
        '
        SuperToolTip30.FixedTooltipWidth = True
        ToolTipTitleItem30.Text = "Range Series"
        ToolTipItem30.LeftIndent = 6
        ToolTipItem30.Text = "Add a series to display a range of values with the minimum and maximum limits. "
        SuperToolTip30.Items.Add(ToolTipTitleItem30)
        SuperToolTip30.Items.Add(ToolTipItem30)
        SuperToolTip30.MaxWidth = 210
        CommandBarItem111.SuperTip = SuperToolTip30
        '
        'CommandBarItem112
        '
        CommandBarItem112.ActAsDropDown = True
        CommandBarItem112.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        CommandBarItem112.Caption = "Pie and Doughnut"
        CommandBarItem112.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartSeriesPieAndDoughnutDropDownGroup
        CommandBarItem112.Enabled = False
        CommandBarItem112.Id = 136
        CommandBarItem112.Name = "CommandBarItem112"
        '
        'SuperToolTip31
        '
        SuperToolTip31.FixedTooltipWidth = True
        ToolTipTitleItem31.Text = "Pie And Doughnut Series"
        ToolTipItem31.LeftIndent = 6
        ToolTipItem31.Text = "Add a series to display the percentage values of different point arguments to com" &
    "pare their significance."
        SuperToolTip31.Items.Add(ToolTipTitleItem31)
        SuperToolTip31.Items.Add(ToolTipItem31)
        SuperToolTip31.MaxWidth = 210
        CommandBarItem112.SuperTip = SuperToolTip31
        '
        'CommandBarItem113
        '
        CommandBarItem113.ActAsDropDown = True
        CommandBarItem113.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        CommandBarItem113.Caption = "Radar and Polar"
        CommandBarItem113.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartSeriesRadarAndPolarDropDownGroup
        CommandBarItem113.Enabled = False
        CommandBarItem113.Id = 137
        CommandBarItem113.Name = "CommandBarItem113"
        '
        'SuperToolTip32
        '
        SuperToolTip32.FixedTooltipWidth = True
        ToolTipTitleItem32.Text = "Radar And Polar Series"
        ToolTipItem32.LeftIndent = 6
        ToolTipItem32.Text = "Add a series to display values as a circular graph."
        SuperToolTip32.Items.Add(ToolTipTitleItem32)
        SuperToolTip32.Items.Add(ToolTipItem32)
        SuperToolTip32.MaxWidth = 210
        CommandBarItem113.SuperTip = SuperToolTip32
        '
        'CommandBarItem114
        '
        CommandBarItem114.ActAsDropDown = True
        CommandBarItem114.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        CommandBarItem114.Caption = "Other Series"
        CommandBarItem114.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartSeriesOtherDropDownGroup
        CommandBarItem114.Enabled = False
        CommandBarItem114.Id = 138
        CommandBarItem114.Name = "CommandBarItem114"
        '
        'SuperToolTip33
        '
        SuperToolTip33.FixedTooltipWidth = True
        ToolTipTitleItem33.Text = "Other Series"
        ToolTipItem33.LeftIndent = 6
        ToolTipItem33.Text = "Choose a chart type to display your data."
        SuperToolTip33.Items.Add(ToolTipTitleItem33)
        SuperToolTip33.Items.Add(ToolTipItem33)
        SuperToolTip33.MaxWidth = 210
        CommandBarItem114.SuperTip = SuperToolTip33
        '
        'CommandBarItem115
        '
        CommandBarItem115.Caption = "Remove Series"
        CommandBarItem115.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ChartRemoveSeries
        CommandBarItem115.Enabled = False
        CommandBarItem115.Id = 139
        CommandBarItem115.Name = "CommandBarItem115"
        '
        'SuperToolTip34
        '
        SuperToolTip34.FixedTooltipWidth = True
        ToolTipTitleItem34.Text = "Remove Series"
        ToolTipItem34.LeftIndent = 6
        ToolTipItem34.Text = "Remove the selected series."
        SuperToolTip34.Items.Add(ToolTipTitleItem34)
        SuperToolTip34.Items.Add(ToolTipItem34)
        SuperToolTip34.MaxWidth = 210
        CommandBarItem115.SuperTip = SuperToolTip34
        '
        'CommandBarItem116
        '
        CommandBarItem116.Caption = "Add Text Annotation"
        CommandBarItem116.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AddChartTextAnnotation
        CommandBarItem116.Enabled = False
        CommandBarItem116.Id = 140
        CommandBarItem116.Name = "CommandBarItem116"
        '
        'SuperToolTip35
        '
        SuperToolTip35.FixedTooltipWidth = True
        ToolTipTitleItem35.Text = "Add Text Annotation"
        ToolTipItem35.LeftIndent = 6
        ToolTipItem35.Text = "Add a text annotation to a chart."
        SuperToolTip35.Items.Add(ToolTipTitleItem35)
        SuperToolTip35.Items.Add(ToolTipItem35)
        SuperToolTip35.MaxWidth = 210
        CommandBarItem116.SuperTip = SuperToolTip35
        '
        'CommandBarItem117
        '
        CommandBarItem117.Caption = "Add Image Annotation"
        CommandBarItem117.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AddChartImageAnnotation
        CommandBarItem117.Enabled = False
        CommandBarItem117.Id = 141
        CommandBarItem117.Name = "CommandBarItem117"
        '
        'SuperToolTip36
        '
        SuperToolTip36.FixedTooltipWidth = True
        ToolTipTitleItem36.Text = "Add Image Annotation"
        ToolTipItem36.LeftIndent = 6
        ToolTipItem36.Text = "Add an image annotation to a chart."
        SuperToolTip36.Items.Add(ToolTipTitleItem36)
        SuperToolTip36.Items.Add(ToolTipItem36)
        SuperToolTip36.MaxWidth = 210
        CommandBarItem117.SuperTip = SuperToolTip36
        '
        'CommandBarItem118
        '
        CommandBarItem118.Caption = "Remove Annotation"
        CommandBarItem118.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.RemoveChartAnnotation
        CommandBarItem118.Enabled = False
        CommandBarItem118.Id = 142
        CommandBarItem118.Name = "CommandBarItem118"
        '
        'SuperToolTip37
        '
        SuperToolTip37.FixedTooltipWidth = True
        ToolTipTitleItem37.Text = "Remove Annotation"
        ToolTipItem37.LeftIndent = 6
        ToolTipItem37.Text = "Remove the selected annotation."
        SuperToolTip37.Items.Add(ToolTipTitleItem37)
        SuperToolTip37.Items.Add(ToolTipItem37)
        SuperToolTip37.MaxWidth = 210
        CommandBarItem118.SuperTip = SuperToolTip37
        '
        'CommandBarItem119
        '
        CommandBarItem119.Caption = "Auto Module"
        CommandBarItem119.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.BarModuleAuto
        CommandBarItem119.Enabled = False
        CommandBarItem119.Id = 143
        CommandBarItem119.Name = "CommandBarItem119"
        '
        'SuperToolTip38
        '
        SuperToolTip38.FixedTooltipWidth = True
        ToolTipTitleItem38.Text = "Auto Module"
        ToolTipItem38.LeftIndent = 6
        ToolTipItem38.Text = "Automatically calculate the bar width based on barcode dimensions."
        SuperToolTip38.Items.Add(ToolTipTitleItem38)
        SuperToolTip38.Items.Add(ToolTipItem38)
        SuperToolTip38.MaxWidth = 210
        CommandBarItem119.SuperTip = SuperToolTip38
        '
        'CommandBarItem120
        '
        CommandBarItem120.Caption = "Show Text"
        CommandBarItem120.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ShowKeyDataText
        CommandBarItem120.Enabled = False
        CommandBarItem120.Id = 144
        CommandBarItem120.Name = "CommandBarItem120"
        '
        'SuperToolTip39
        '
        SuperToolTip39.FixedTooltipWidth = True
        ToolTipTitleItem39.Text = "Show Text"
        ToolTipItem39.LeftIndent = 6
        ToolTipItem39.Text = "Display accompanying text in a barcode."
        SuperToolTip39.Items.Add(ToolTipTitleItem39)
        SuperToolTip39.Items.Add(ToolTipItem39)
        SuperToolTip39.MaxWidth = 210
        CommandBarItem120.SuperTip = SuperToolTip39
        '
        'CommandBarItem121
        '
        CommandBarItem121.Caption = "Fit Bounds to Text"
        CommandBarItem121.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SizeToControl
        CommandBarItem121.Enabled = False
        CommandBarItem121.Id = 145
        CommandBarItem121.Name = "CommandBarItem121"
        '
        'SuperToolTip40
        '
        SuperToolTip40.FixedTooltipWidth = True
        ToolTipTitleItem40.Text = "Fit Bounds to Text"
        ToolTipItem40.LeftIndent = 6
        ToolTipItem40.Text = "Adjust the size of the selected controls to fit their text."
        SuperToolTip40.Items.Add(ToolTipTitleItem40)
        SuperToolTip40.Items.Add(ToolTipItem40)
        SuperToolTip40.MaxWidth = 210
        CommandBarItem121.SuperTip = SuperToolTip40
        '
        'CommandBarItem122
        '
        CommandBarItem122.Caption = "Fit Text to Bounds"
        CommandBarItem122.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.BestFit
        CommandBarItem122.Enabled = False
        CommandBarItem122.Id = 146
        CommandBarItem122.Name = "CommandBarItem122"
        '
        'SuperToolTip41
        '
        SuperToolTip41.FixedTooltipWidth = True
        ToolTipTitleItem41.Text = "Fit Text to Bounds"
        ToolTipItem41.LeftIndent = 6
        ToolTipItem41.Text = "Adjust the font size of the selected controls to fit their entire area."
        SuperToolTip41.Items.Add(ToolTipTitleItem41)
        SuperToolTip41.Items.Add(ToolTipItem41)
        SuperToolTip41.MaxWidth = 210
        CommandBarItem122.SuperTip = SuperToolTip41
        '
        'CommandBarCheckItem4
        '
        CommandBarCheckItem4.Caption = "Auto Width"
        CommandBarCheckItem4.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CommandBarCheckItem4.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AutoWidth
        CommandBarCheckItem4.Enabled = False
        CommandBarCheckItem4.Id = 147
        CommandBarCheckItem4.Name = "CommandBarCheckItem4"
        '
        'SuperToolTip42
        '
        SuperToolTip42.FixedTooltipWidth = True
        ToolTipTitleItem42.Text = "Auto Width"
        ToolTipItem42.LeftIndent = 6
        ToolTipItem42.Text = "Enable the selected controls to adjust their width to fit their content."
        SuperToolTip42.Items.Add(ToolTipTitleItem42)
        SuperToolTip42.Items.Add(ToolTipItem42)
        SuperToolTip42.MaxWidth = 210
        CommandBarCheckItem4.SuperTip = SuperToolTip42
        '
        'CommandBarCheckItem5
        '
        CommandBarCheckItem5.Caption = "Word Wrap"
        CommandBarCheckItem5.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CommandBarCheckItem5.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.CanWordWrap
        CommandBarCheckItem5.Enabled = False
        CommandBarCheckItem5.Id = 148
        CommandBarCheckItem5.Name = "CommandBarCheckItem5"
        '
        'SuperToolTip43
        '
        SuperToolTip43.FixedTooltipWidth = True
        ToolTipTitleItem43.Text = "Word Wrap"
        ToolTipItem43.LeftIndent = 6
        ToolTipItem43.Text = "Enable the selected controls to wrap their text if it does not fit a line."
        SuperToolTip43.Items.Add(ToolTipTitleItem43)
        SuperToolTip43.Items.Add(ToolTipItem43)
        SuperToolTip43.MaxWidth = 210
        CommandBarCheckItem5.SuperTip = SuperToolTip43
        '
        'CommandBarCheckItem6
        '
        CommandBarCheckItem6.Caption = "Can Shrink"
        CommandBarCheckItem6.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CommandBarCheckItem6.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.CanShrink
        CommandBarCheckItem6.Enabled = False
        CommandBarCheckItem6.Id = 149
        CommandBarCheckItem6.Name = "CommandBarCheckItem6"
        '
        'SuperToolTip44
        '
        SuperToolTip44.FixedTooltipWidth = True
        ToolTipTitleItem44.Text = "Can Shrink"
        ToolTipItem44.LeftIndent = 6
        ToolTipItem44.Text = "Enable the selected controls to decrease their height to fit their content."
        SuperToolTip44.Items.Add(ToolTipTitleItem44)
        SuperToolTip44.Items.Add(ToolTipItem44)
        SuperToolTip44.MaxWidth = 210
        CommandBarCheckItem6.SuperTip = SuperToolTip44
        '
        'CommandBarCheckItem7
        '
        CommandBarCheckItem7.Caption = "Can Grow"
        CommandBarCheckItem7.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CommandBarCheckItem7.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.CanGrow
        CommandBarCheckItem7.Enabled = False
        CommandBarCheckItem7.Id = 150
        CommandBarCheckItem7.Name = "CommandBarCheckItem7"
        '
        'SuperToolTip45
        '
        SuperToolTip45.FixedTooltipWidth = True
        ToolTipTitleItem45.Text = "Can Grow"
        ToolTipItem45.LeftIndent = 6
        ToolTipItem45.Text = "Enable the selected controls to increase their height to fit their content."
        SuperToolTip45.Items.Add(ToolTipTitleItem45)
        SuperToolTip45.Items.Add(ToolTipItem45)
        SuperToolTip45.MaxWidth = 210
        CommandBarCheckItem7.SuperTip = SuperToolTip45
        '
        'CommandBarCheckItem8
        '
        CommandBarCheckItem8.Caption = "Auto Width"
        CommandBarCheckItem8.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CommandBarCheckItem8.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.CellAutoWidth
        CommandBarCheckItem8.Enabled = False
        CommandBarCheckItem8.Id = 151
        CommandBarCheckItem8.Name = "CommandBarCheckItem8"
        '
        'SuperToolTip46
        '
        SuperToolTip46.FixedTooltipWidth = True
        ToolTipTitleItem46.Text = "Cell Auto Width"
        ToolTipItem46.LeftIndent = 6
        ToolTipItem46.Text = "Automatically adjust the cell width depending on the current font size."
        SuperToolTip46.Items.Add(ToolTipTitleItem46)
        SuperToolTip46.Items.Add(ToolTipItem46)
        SuperToolTip46.MaxWidth = 210
        CommandBarCheckItem8.SuperTip = SuperToolTip46
        '
        'CommandBarCheckItem9
        '
        CommandBarCheckItem9.Caption = "Auto Height"
        CommandBarCheckItem9.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        CommandBarCheckItem9.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.CellAutoHeight
        CommandBarCheckItem9.Enabled = False
        CommandBarCheckItem9.Id = 152
        CommandBarCheckItem9.Name = "CommandBarCheckItem9"
        '
        'SuperToolTip47
        '
        SuperToolTip47.FixedTooltipWidth = True
        ToolTipTitleItem47.Text = "Cell Auto Height"
        ToolTipItem47.LeftIndent = 6
        ToolTipItem47.Text = "Automatically adjust the cell height depending on the current font size."
        SuperToolTip47.Items.Add(ToolTipTitleItem47)
        SuperToolTip47.Items.Add(ToolTipItem47)
        SuperToolTip47.MaxWidth = 210
        CommandBarCheckItem9.SuperTip = SuperToolTip47
        '
        'CommandBarItem123
        '
        CommandBarItem123.Caption = "Add Data Source"
        CommandBarItem123.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AddSparklineDataSource
        CommandBarItem123.Enabled = False
        CommandBarItem123.Id = 153
        CommandBarItem123.Name = "CommandBarItem123"
        '
        'SuperToolTip48
        '
        SuperToolTip48.FixedTooltipWidth = True
        ToolTipTitleItem48.Text = "Add Data Source"
        ToolTipItem48.LeftIndent = 6
        ToolTipItem48.Text = "Set up a data source for a sparkline."
        SuperToolTip48.Items.Add(ToolTipTitleItem48)
        SuperToolTip48.Items.Add(ToolTipItem48)
        SuperToolTip48.MaxWidth = 210
        CommandBarItem123.SuperTip = SuperToolTip48
        '
        'CommandBarItem124
        '
        CommandBarItem124.Caption = "Flat Light"
        CommandBarItem124.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.GaugeThemeFlatLight
        CommandBarItem124.Enabled = False
        CommandBarItem124.Id = 154
        CommandBarItem124.Name = "CommandBarItem124"
        '
        'SuperToolTip49
        '
        SuperToolTip49.FixedTooltipWidth = True
        ToolTipTitleItem49.Text = "Flat Light Theme"
        ToolTipItem49.LeftIndent = 6
        ToolTipItem49.Text = "Set the Flat Light color theme for a gauge."
        SuperToolTip49.Items.Add(ToolTipTitleItem49)
        SuperToolTip49.Items.Add(ToolTipItem49)
        SuperToolTip49.MaxWidth = 210
        CommandBarItem124.SuperTip = SuperToolTip49
        '
        'CommandBarItem125
        '
        CommandBarItem125.Caption = "Flat Dark"
        CommandBarItem125.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.GaugeThemeFlatDark
        CommandBarItem125.Enabled = False
        CommandBarItem125.Id = 155
        CommandBarItem125.Name = "CommandBarItem125"
        '
        'SuperToolTip50
        '
        SuperToolTip50.FixedTooltipWidth = True
        ToolTipTitleItem50.Text = "Flat Dark Theme"
        ToolTipItem50.LeftIndent = 6
        ToolTipItem50.Text = "Set the Flat Dark color theme for a gauge."
        SuperToolTip50.Items.Add(ToolTipTitleItem50)
        SuperToolTip50.Items.Add(ToolTipItem50)
        SuperToolTip50.MaxWidth = 210
        CommandBarItem125.SuperTip = SuperToolTip50
        '
        'CommandBarItem126
        '
        CommandBarItem126.Caption = "Stretch"
        CommandBarItem126.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ImageStretch
        CommandBarItem126.Enabled = False
        CommandBarItem126.Id = 156
        CommandBarItem126.Name = "CommandBarItem126"
        '
        'SuperToolTip51
        '
        SuperToolTip51.FixedTooltipWidth = True
        ToolTipTitleItem51.Text = "Stretch"
        ToolTipItem51.LeftIndent = 6
        ToolTipItem51.Text = "Stretch a shape to fill its entire area when it is rotated."
        SuperToolTip51.Items.Add(ToolTipTitleItem51)
        SuperToolTip51.Items.Add(ToolTipItem51)
        SuperToolTip51.MaxWidth = 210
        CommandBarItem126.SuperTip = SuperToolTip51
        '
        'XrDesignBarButtonGroup1
        '
        XrDesignBarButtonGroup1.Id = 159
        XrDesignBarButtonGroup1.ItemLinks.Add(BarEditItem1)
        XrDesignBarButtonGroup1.ItemLinks.Add(BarEditItem2)
        XrDesignBarButtonGroup1.Name = "XrDesignBarButtonGroup1"
        '
        'XrDesignBarButtonGroup2
        '
        XrDesignBarButtonGroup2.Id = 160
        XrDesignBarButtonGroup2.ItemLinks.Add(CommandBarItem17)
        XrDesignBarButtonGroup2.ItemLinks.Add(CommandBarItem18)
        XrDesignBarButtonGroup2.ItemLinks.Add(CommandBarItem19)
        XrDesignBarButtonGroup2.ItemLinks.Add(CommandBarItem24)
        XrDesignBarButtonGroup2.Name = "XrDesignBarButtonGroup2"
        '
        'XrDesignBarButtonGroup3
        '
        XrDesignBarButtonGroup3.Id = 161
        XrDesignBarButtonGroup3.ItemLinks.Add(CommandColorBarItem2)
        XrDesignBarButtonGroup3.ItemLinks.Add(CommandColorBarItem1)
        XrDesignBarButtonGroup3.Name = "XrDesignBarButtonGroup3"
        '
        'XrDesignBarButtonGroup4
        '
        XrDesignBarButtonGroup4.Id = 162
        XrDesignBarButtonGroup4.ItemLinks.Add(CommandBarItem25)
        XrDesignBarButtonGroup4.ItemLinks.Add(CommandBarItem26)
        XrDesignBarButtonGroup4.ItemLinks.Add(CommandBarItem27)
        XrDesignBarButtonGroup4.Name = "XrDesignBarButtonGroup4"
        '
        'XrDesignBarButtonGroup5
        '
        XrDesignBarButtonGroup5.Id = 163
        XrDesignBarButtonGroup5.ItemLinks.Add(CommandBarItem20)
        XrDesignBarButtonGroup5.ItemLinks.Add(CommandBarItem21)
        XrDesignBarButtonGroup5.ItemLinks.Add(CommandBarItem22)
        XrDesignBarButtonGroup5.ItemLinks.Add(CommandBarItem23)
        XrDesignBarButtonGroup5.Name = "XrDesignBarButtonGroup5"
        '
        'XrDesignBarButtonGroup6
        '
        XrDesignBarButtonGroup6.Id = 164
        XrDesignBarButtonGroup6.ItemLinks.Add(CommandBarItem32)
        XrDesignBarButtonGroup6.ItemLinks.Add(CommandBarItem33)
        XrDesignBarButtonGroup6.Name = "XrDesignBarButtonGroup6"
        '
        'XrDesignBarButtonGroup7
        '
        XrDesignBarButtonGroup7.Id = 165
        XrDesignBarButtonGroup7.ItemLinks.Add(CommandBarItem34)
        XrDesignBarButtonGroup7.ItemLinks.Add(CommandBarItem35)
        XrDesignBarButtonGroup7.ItemLinks.Add(CommandBarItem36)
        XrDesignBarButtonGroup7.ItemLinks.Add(CommandBarItem37)
        XrDesignBarButtonGroup7.Name = "XrDesignBarButtonGroup7"
        '
        'XrDesignBarButtonGroup8
        '
        XrDesignBarButtonGroup8.Id = 166
        XrDesignBarButtonGroup8.ItemLinks.Add(CommandColorBarItem3)
        XrDesignBarButtonGroup8.ItemLinks.Add(CommandBarItem38)
        XrDesignBarButtonGroup8.ItemLinks.Add(CommandBarEditItem6)
        XrDesignBarButtonGroup8.Name = "XrDesignBarButtonGroup8"
        '
        'CommandBarEditItem6
        '
        CommandBarEditItem6.Caption = "Border Dash Style"
        CommandBarEditItem6.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.BorderDashStyle
        CommandBarEditItem6.Edit = RepositoryItemImageComboBox1
        CommandBarEditItem6.EditWidth = 86
        CommandBarEditItem6.Enabled = False
        CommandBarEditItem6.Id = 98
        CommandBarEditItem6.Name = "CommandBarEditItem6"
        '
        'SuperToolTip52
        '
        SuperToolTip52.FixedTooltipWidth = True
        ToolTipTitleItem52.Text = "Border Dash Style"
        ToolTipItem52.LeftIndent = 6
        ToolTipItem52.Text = "Change the border dash style."
        SuperToolTip52.Items.Add(ToolTipTitleItem52)
        SuperToolTip52.Items.Add(ToolTipItem52)
        SuperToolTip52.MaxWidth = 210
        CommandBarEditItem6.SuperTip = SuperToolTip52
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.AutoHeight = False
        Me.RepositoryItemImageComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        '
        'XrDesignBarButtonGroup9
        '
        XrDesignBarButtonGroup9.Id = 167
        XrDesignBarButtonGroup9.ItemLinks.Add(CommandBarItem40)
        XrDesignBarButtonGroup9.ItemLinks.Add(CommandBarItem41)
        XrDesignBarButtonGroup9.ItemLinks.Add(CommandBarItem42)
        XrDesignBarButtonGroup9.Name = "XrDesignBarButtonGroup9"
        '
        'XrDesignBarButtonGroup10
        '
        XrDesignBarButtonGroup10.Id = 168
        XrDesignBarButtonGroup10.ItemLinks.Add(CommandBarItem43)
        XrDesignBarButtonGroup10.ItemLinks.Add(CommandBarItem44)
        XrDesignBarButtonGroup10.ItemLinks.Add(CommandBarItem45)
        XrDesignBarButtonGroup10.Name = "XrDesignBarButtonGroup10"
        '
        'XrDesignBarButtonGroup11
        '
        XrDesignBarButtonGroup11.Id = 169
        XrDesignBarButtonGroup11.ItemLinks.Add(CommandBarItem50)
        XrDesignBarButtonGroup11.ItemLinks.Add(CommandBarItem51)
        XrDesignBarButtonGroup11.ItemLinks.Add(CommandBarItem52)
        XrDesignBarButtonGroup11.ItemLinks.Add(CommandBarItem53)
        XrDesignBarButtonGroup11.Name = "XrDesignBarButtonGroup11"
        '
        'XrDesignBarButtonGroup12
        '
        XrDesignBarButtonGroup12.Id = 170
        XrDesignBarButtonGroup12.ItemLinks.Add(CommandBarItem46)
        XrDesignBarButtonGroup12.ItemLinks.Add(CommandBarItem48)
        XrDesignBarButtonGroup12.ItemLinks.Add(CommandBarItem49)
        XrDesignBarButtonGroup12.Name = "XrDesignBarButtonGroup12"
        '
        'XrDesignBarButtonGroup13
        '
        XrDesignBarButtonGroup13.Id = 171
        XrDesignBarButtonGroup13.ItemLinks.Add(CommandBarItem54)
        XrDesignBarButtonGroup13.ItemLinks.Add(CommandBarItem55)
        XrDesignBarButtonGroup13.ItemLinks.Add(CommandBarItem56)
        XrDesignBarButtonGroup13.ItemLinks.Add(CommandBarItem57)
        XrDesignBarButtonGroup13.Name = "XrDesignBarButtonGroup13"
        '
        'XrDesignBarButtonGroup14
        '
        XrDesignBarButtonGroup14.Id = 172
        XrDesignBarButtonGroup14.ItemLinks.Add(CommandBarItem58)
        XrDesignBarButtonGroup14.ItemLinks.Add(CommandBarItem59)
        XrDesignBarButtonGroup14.Name = "XrDesignBarButtonGroup14"
        '
        'PrintPreviewBarItem1
        '
        PrintPreviewBarItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        PrintPreviewBarItem1.Caption = "Editing Fields"
        PrintPreviewBarItem1.Command = DevExpress.XtraPrinting.PrintingSystemCommand.HighlightEditingFields
        PrintPreviewBarItem1.ContextSpecifier = Me.ribbonController
        PrintPreviewBarItem1.Enabled = False
        PrintPreviewBarItem1.Id = 173
        PrintPreviewBarItem1.Name = "PrintPreviewBarItem1"
        '
        'SuperToolTip53
        '
        SuperToolTip53.FixedTooltipWidth = True
        ToolTipTitleItem53.Text = "Highlight Editing Fields"
        ToolTipItem53.LeftIndent = 6
        ToolTipItem53.Text = "Highlight all editing fields to quickly discover which of the document elements a" &
    "re editable."
        SuperToolTip53.Items.Add(ToolTipTitleItem53)
        SuperToolTip53.Items.Add(ToolTipItem53)
        SuperToolTip53.MaxWidth = 210
        PrintPreviewBarItem1.SuperTip = SuperToolTip53
        '
        'PrintPreviewBarItem2
        '
        PrintPreviewBarItem2.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        PrintPreviewBarItem2.Caption = "Bookmarks"
        PrintPreviewBarItem2.Command = DevExpress.XtraPrinting.PrintingSystemCommand.DocumentMap
        PrintPreviewBarItem2.ContextSpecifier = Me.ribbonController
        PrintPreviewBarItem2.Enabled = False
        PrintPreviewBarItem2.Id = 174
        PrintPreviewBarItem2.Name = "PrintPreviewBarItem2"
        '
        'SuperToolTip54
        '
        SuperToolTip54.FixedTooltipWidth = True
        ToolTipTitleItem54.Text = "Document Map"
        ToolTipItem54.LeftIndent = 6
        ToolTipItem54.Text = "Open the Document Map, which allows you to navigate through a structural view of" &
    " the document."
        SuperToolTip54.Items.Add(ToolTipTitleItem54)
        SuperToolTip54.Items.Add(ToolTipItem54)
        SuperToolTip54.MaxWidth = 210
        PrintPreviewBarItem2.SuperTip = SuperToolTip54
        '
        'PrintPreviewBarItem3
        '
        PrintPreviewBarItem3.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        PrintPreviewBarItem3.Caption = "Parameters"
        PrintPreviewBarItem3.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Parameters
        PrintPreviewBarItem3.ContextSpecifier = Me.ribbonController
        PrintPreviewBarItem3.Enabled = False
        PrintPreviewBarItem3.Id = 175
        PrintPreviewBarItem3.Name = "PrintPreviewBarItem3"
        '
        'SuperToolTip55
        '
        SuperToolTip55.FixedTooltipWidth = True
        ToolTipTitleItem55.Text = "Parameters"
        ToolTipItem55.LeftIndent = 6
        ToolTipItem55.Text = "Open the Parameters pane, which allows you to enter values for report parameters." &
    ""
        SuperToolTip55.Items.Add(ToolTipTitleItem55)
        SuperToolTip55.Items.Add(ToolTipItem55)
        SuperToolTip55.MaxWidth = 210
        PrintPreviewBarItem3.SuperTip = SuperToolTip55
        '
        'PrintPreviewBarItem4
        '
        PrintPreviewBarItem4.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        PrintPreviewBarItem4.Caption = "Find"
        PrintPreviewBarItem4.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Find
        PrintPreviewBarItem4.ContextSpecifier = Me.ribbonController
        PrintPreviewBarItem4.Enabled = False
        PrintPreviewBarItem4.Id = 176
        PrintPreviewBarItem4.Name = "PrintPreviewBarItem4"
        '
        'SuperToolTip56
        '
        SuperToolTip56.FixedTooltipWidth = True
        ToolTipTitleItem56.Text = "Find"
        ToolTipItem56.LeftIndent = 6
        ToolTipItem56.Text = "Show the Find dialog to find text in the document."
        SuperToolTip56.Items.Add(ToolTipTitleItem56)
        SuperToolTip56.Items.Add(ToolTipItem56)
        SuperToolTip56.MaxWidth = 210
        PrintPreviewBarItem4.SuperTip = SuperToolTip56
        '
        'PrintPreviewBarItem5
        '
        PrintPreviewBarItem5.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        PrintPreviewBarItem5.Caption = "Thumbnails"
        PrintPreviewBarItem5.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Thumbnails
        PrintPreviewBarItem5.ContextSpecifier = Me.ribbonController
        PrintPreviewBarItem5.Enabled = False
        PrintPreviewBarItem5.Id = 177
        PrintPreviewBarItem5.Name = "PrintPreviewBarItem5"
        '
        'SuperToolTip57
        '
        SuperToolTip57.FixedTooltipWidth = True
        ToolTipTitleItem57.Text = "Thumbnails"
        ToolTipItem57.LeftIndent = 6
        ToolTipItem57.Text = "Open the Thumbnails, which allows you to navigate through the document."
        SuperToolTip57.Items.Add(ToolTipTitleItem57)
        SuperToolTip57.Items.Add(ToolTipItem57)
        SuperToolTip57.MaxWidth = 210
        PrintPreviewBarItem5.SuperTip = SuperToolTip57
        '
        'PrintPreviewBarItem7
        '
        PrintPreviewBarItem7.Caption = "Print"
        PrintPreviewBarItem7.Command = DevExpress.XtraPrinting.PrintingSystemCommand.Print
        PrintPreviewBarItem7.ContextSpecifier = Me.ribbonController
        PrintPreviewBarItem7.Enabled = False
        PrintPreviewBarItem7.Id = 179
        PrintPreviewBarItem7.Name = "PrintPreviewBarItem7"
        '
        'SuperToolTip58
        '
        SuperToolTip58.FixedTooltipWidth = True
        ToolTipTitleItem58.Text = "Print (Ctrl+P)"
        ToolTipItem58.LeftIndent = 6
        ToolTipItem58.Text = "Select a printer, number of copies and other printing options before printing."
        SuperToolTip58.Items.Add(ToolTipTitleItem58)
        SuperToolTip58.Items.Add(ToolTipItem58)
        SuperToolTip58.MaxWidth = 210
        PrintPreviewBarItem7.SuperTip = SuperToolTip58
        '
        'PrintPreviewBarItem8
        '
        PrintPreviewBarItem8.Caption = "Quick Print"
        PrintPreviewBarItem8.Command = DevExpress.XtraPrinting.PrintingSystemCommand.PrintDirect
        PrintPreviewBarItem8.ContextSpecifier = Me.ribbonController
        PrintPreviewBarItem8.Enabled = False
        PrintPreviewBarItem8.Id = 180
        PrintPreviewBarItem8.Name = "PrintPreviewBarItem8"
        '
        'SuperToolTip59
        '
        SuperToolTip59.FixedTooltipWidth = True
        ToolTipTitleItem59.Text = "Quick Print"
        ToolTipItem59.LeftIndent = 6
        ToolTipItem59.Text = "Send the document directly to the default printer without making changes."
        SuperToolTip59.Items.Add(ToolTipTitleItem59)
        SuperToolTip59.Items.Add(ToolTipItem59)
        SuperToolTip59.MaxWidth = 210
        PrintPreviewBarItem8.SuperTip = SuperToolTip59
        '
        'PrintPreviewBarItem9
        '
        PrintPreviewBarItem9.Caption = "Custom Margins..."
    End Sub

End Class
