Imports Phoenix.ModFunctions

Partial Class frmReportDesigner
    Inherits DevExpress.XtraEditors.XtraForm

    '''<summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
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

        ' 
        ' CommandBarItem35
        ' 
        SuperToolTip2.FixedTooltipWidth = True
        ToolTipTitleItem2.Text = "Top Border"
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Add the top border to the selected controls."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        SuperToolTip2.MaxWidth = 210
        Me.CommandBarItem35.SuperTip = SuperToolTip2
        ' 
        ' CommandBarItem36
        ' 
        Me.CommandBarItem36.Caption = "Right Border"
        Me.CommandBarItem36.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SetBorderRight
        Me.CommandBarItem36.Enabled = False
        Me.CommandBarItem36.Id = 41
        Me.CommandBarItem36.Name = "CommandBarItem36"
        SuperToolTip3.FixedTooltipWidth = True
        ToolTipTitleItem3.Text = "Right Border"
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Add the right border to the selected controls."
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        SuperToolTip3.MaxWidth = 210
        Me.CommandBarItem36.SuperTip = SuperToolTip3
        ' 
        ' CommandBarItem37
        ' 
        Me.CommandBarItem37.Caption = "Bottom Border"
        Me.CommandBarItem37.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SetBorderBottom
        Me.CommandBarItem37.Enabled = False
        Me.CommandBarItem37.Id = 42
        Me.CommandBarItem37.Name = "CommandBarItem37"
        SuperToolTip4.FixedTooltipWidth = True
        ToolTipTitleItem4.Text = "Bottom Border"
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Add the bottom border to the selected controls."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        SuperToolTip4.MaxWidth = 210
        Me.CommandBarItem37.SuperTip = SuperToolTip4
        ' 
        ' CommandColorBarItem3
        ' 
        Me.CommandColorBarItem3.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.CommandColorBarItem3.Caption = "Border Color"
        Me.CommandColorBarItem3.CloseSubMenuOnClickMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.CommandColorBarItem3.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.BorderColor
        Me.CommandColorBarItem3.Enabled = False
        Me.CommandColorBarItem3.Id = 43
        Me.CommandColorBarItem3.Name = "CommandColorBarItem3"
        SuperToolTip5.FixedTooltipWidth = True
        ToolTipTitleItem5.Text = "Border Color"
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Change the border color."
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        SuperToolTip5.MaxWidth = 210
        Me.CommandColorBarItem3.SuperTip = SuperToolTip5
        ' 
        ' CommandBarItem38
        ' 
        Me.CommandBarItem38.ActAsDropDown = True
        Me.CommandBarItem38.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.CommandBarItem38.Caption = "Border Width"
        Me.CommandBarItem38.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.BorderWidth
        Me.CommandBarItem38.Enabled = False
        Me.CommandBarItem38.Id = 44
        Me.CommandBarItem38.Name = "CommandBarItem38"
        SuperToolTip6.FixedTooltipWidth = True
        ToolTipTitleItem6.Text = "Border Width"
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Change the border width."
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        SuperToolTip6.MaxWidth = 210
        Me.CommandBarItem38.SuperTip = SuperToolTip6
        ' 
        ' CommandBarItem39
        ' 
        Me.CommandBarItem39.Caption = "Align to Grid"
        Me.CommandBarItem39.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AlignToGrid
        Me.CommandBarItem39.Enabled = False
        Me.CommandBarItem39.Id = 45
        Me.CommandBarItem39.Name = "CommandBarItem39"
        SuperToolTip7.FixedTooltipWidth = True
        ToolTipTitleItem7.Text = "Align to Grid"
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Align the positions of the selected controls to the grid."
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.MaxWidth = 210
        Me.CommandBarItem39.SuperTip = SuperToolTip7
        ' 
        ' CommandBarItem40
        ' 
        Me.CommandBarItem40.Caption = "Align Lefts"
        Me.CommandBarItem40.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AlignLeft
        Me.CommandBarItem40.Enabled = False
        Me.CommandBarItem40.Id = 46
        Me.CommandBarItem40.Name = "CommandBarItem40"
        SuperToolTip8.FixedTooltipWidth = True
        ToolTipTitleItem8.Text = "Align Lefts"
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Left align the selected controls."
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem8)
        SuperToolTip8.MaxWidth = 210
        Me.CommandBarItem40.SuperTip = SuperToolTip8
        ' 
        ' CommandBarItem41
        ' 
        Me.CommandBarItem41.Caption = "Align Centers"
        Me.CommandBarItem41.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AlignHorizontalCenters
        Me.CommandBarItem41.Enabled = False
        Me.CommandBarItem41.Id = 47
        Me.CommandBarItem41.Name = "CommandBarItem41"
        SuperToolTip9.FixedTooltipWidth = True
        ToolTipTitleItem9.Text = "Align Centers"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Align the centers of the selected controls vertically."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem9)
        SuperToolTip9.MaxWidth = 210
        Me.CommandBarItem41.SuperTip = SuperToolTip9
        ' 
        ' CommandBarItem42
        ' 
        Me.CommandBarItem42.Caption = "Align Rights"
        Me.CommandBarItem42.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AlignRight
        Me.CommandBarItem42.Enabled = False
        Me.CommandBarItem42.Id = 48
        Me.CommandBarItem42.Name = "CommandBarItem42"
        SuperToolTip10.FixedTooltipWidth = True
        ToolTipTitleItem10.Text = "Align Rights"
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Right align the selected controls."
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem10)
        SuperToolTip10.MaxWidth = 210
        Me.CommandBarItem42.SuperTip = SuperToolTip10
        ' 
        ' CommandBarItem43
        ' 
        Me.CommandBarItem43.Caption = "Align Tops"
        Me.CommandBarItem43.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AlignTop
        Me.CommandBarItem43.Enabled = False
        Me.CommandBarItem43.Id = 49
        Me.CommandBarItem43.Name = "CommandBarItem43"
        SuperToolTip11.FixedTooltipWidth = True
        ToolTipTitleItem11.Text = "Align Tops"
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Align the tops of the selected controls."
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem11)
        SuperToolTip11.MaxWidth = 210
        Me.CommandBarItem43.SuperTip = SuperToolTip11
        ' 
        ' CommandBarItem44
        ' 
        Me.CommandBarItem44.Caption = "Align Middles"
        Me.CommandBarItem44.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AlignVerticalCenters
        Me.CommandBarItem44.Enabled = False
        Me.CommandBarItem44.Id = 50
        Me.CommandBarItem44.Name = "CommandBarItem44"
        SuperToolTip12.FixedTooltipWidth = True
        ToolTipTitleItem12.Text = "Align Middles"
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Align the centers of the selected controls horizontally."
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem12)
        SuperToolTip12.MaxWidth = 210
        Me.CommandBarItem44.SuperTip = SuperToolTip12
        ' 
        ' CommandBarItem45
        ' 
        Me.CommandBarItem45.Caption = "Align Bottoms"
        Me.CommandBarItem45.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.AlignBottom
        Me.CommandBarItem45.Enabled = False
        Me.CommandBarItem45.Id = 51
        Me.CommandBarItem45.Name = "CommandBarItem45"
        SuperToolTip13.FixedTooltipWidth = True
        ToolTipTitleItem13.Text = "Align Bottoms"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Align the bottoms of the selected controls."
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem13)
        SuperToolTip13.MaxWidth = 210
        Me.CommandBarItem45.SuperTip = SuperToolTip13
        ' 
        ' CommandBarItem46
        ' 
        Me.CommandBarItem46.Caption = "Make Same Width"
        Me.CommandBarItem46.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SizeToControlWidth
        Me.CommandBarItem46.Enabled = False
        Me.CommandBarItem46.Id = 52
        Me.CommandBarItem46.Name = "CommandBarItem46"
        SuperToolTip14.FixedTooltipWidth = True
        ToolTipTitleItem14.Text = "Make Same Width"
        ToolTipItem14.LeftIndent = 6
        ToolTipItem14.Text = "Make the selected controls have the same width."
        SuperToolTip14.Items.Add(ToolTipTitleItem14)
        SuperToolTip14.Items.Add(ToolTipItem14)
        SuperToolTip14.MaxWidth = 210
        Me.CommandBarItem46.SuperTip = SuperToolTip14
        ' 
        ' CommandBarItem47
        ' 
        Me.CommandBarItem47.Caption = "Fit Bounds to Grid"
        Me.CommandBarItem47.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SizeToGrid
        Me.CommandBarItem47.Enabled = False
        Me.CommandBarItem47.Id = 53
        Me.CommandBarItem47.Name = "CommandBarItem47"
        SuperToolTip15.FixedTooltipWidth = True
        ToolTipTitleItem15.Text = "Size to Grid"
        ToolTipItem15.LeftIndent = 6
        ToolTipItem15.Text = "Adjust the size of the selected controls according to the grid size."
        SuperToolTip15.Items.Add(ToolTipTitleItem15)
        SuperToolTip15.Items.Add(ToolTipItem15)
        SuperToolTip15.MaxWidth = 210
        Me.CommandBarItem47.SuperTip = SuperToolTip15
        ' 
        ' CommandBarItem48
        ' 
        Me.CommandBarItem48.Caption = "Make Same Height"
        Me.CommandBarItem48.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SizeToControlHeight
        Me.CommandBarItem48.Enabled = False
        Me.CommandBarItem48.Id = 54
        Me.CommandBarItem48.Name = "CommandBarItem48"
        SuperToolTip16.FixedTooltipWidth = True
        ToolTipTitleItem16.Text = "Make Same Height"
        ToolTipItem16.LeftIndent = 6
        ToolTipItem16.Text = "Make the selected controls have the same height."
        SuperToolTip16.Items.Add(ToolTipTitleItem16)
        SuperToolTip16.Items.Add(ToolTipItem16)
        SuperToolTip16.MaxWidth = 210
        Me.CommandBarItem48.SuperTip = SuperToolTip16
        ' 
        ' CommandBarItem49
        ' 
        Me.CommandBarItem49.Caption = "Make Same Size"
        Me.CommandBarItem49.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SizeToControl
        Me.CommandBarItem49.Enabled = False
        Me.CommandBarItem49.Id = 55
        Me.CommandBarItem49.Name = "CommandBarItem49"
        SuperToolTip17.FixedTooltipWidth = True
        ToolTipTitleItem17.Text = "Make Same Size"
        ToolTipItem17.LeftIndent = 6
        ToolTipItem17.Text = "Make the selected controls have the same size."
        SuperToolTip17.Items.Add(ToolTipTitleItem17)
        SuperToolTip17.Items.Add(ToolTipItem17)
        SuperToolTip17.MaxWidth = 210
        Me.CommandBarItem49.SuperTip = SuperToolTip17
        ' 
        ' CommandBarItem50
        ' 
        Me.CommandBarItem50.Caption = "Make Horizontal Spacing Equal"
        Me.CommandBarItem50.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.HorizSpaceMakeEqual
        Me.CommandBarItem50.Enabled = False
        Me.CommandBarItem50.Id = 56
        Me.CommandBarItem50.Name = "CommandBarItem50"
        SuperToolTip18.FixedTooltipWidth = True
        ToolTipTitleItem18.Text = "Make Horizontal Spacing Equal"
        ToolTipItem18.LeftIndent = 6
        ToolTipItem18.Text = "Make the horizontal spacing between the selected controls equal."
        SuperToolTip18.Items.Add(ToolTipTitleItem18)
        SuperToolTip18.Items.Add(ToolTipItem18)
        SuperToolTip18.MaxWidth = 210
        Me.CommandBarItem50.SuperTip = SuperToolTip18
        ' 
        ' CommandBarItem51
        ' 
        Me.CommandBarItem51.Caption = "Increase Horizontal Spacing"
        Me.CommandBarItem51.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.HorizSpaceIncrease
        Me.CommandBarItem51.Enabled = False
        Me.CommandBarItem51.Id = 57
        Me.CommandBarItem51.Name = "CommandBarItem51"
        SuperToolTip19.FixedTooltipWidth = True
        ToolTipTitleItem19.Text = "Increase Horizontal Spacing"
        ToolTipItem19.LeftIndent = 6
        ToolTipItem19.Text = "Increase the horizontal spacing between the selected controls."
        SuperToolTip19.Items.Add(ToolTipTitleItem19)
        SuperToolTip19.Items.Add(ToolTipItem19)
        SuperToolTip19.MaxWidth = 210
        Me.CommandBarItem51.SuperTip = SuperToolTip19
        ' 
        ' CommandBarItem52
        ' 
        Me.CommandBarItem52.Caption = "Decrease Horizontal Spacing"
        Me.CommandBarItem52.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.HorizSpaceDecrease
        Me.CommandBarItem52.Enabled = False
        Me.CommandBarItem52.Id = 58
        Me.CommandBarItem52.Name = "CommandBarItem52"
        SuperToolTip20.FixedTooltipWidth = True
        ToolTipTitleItem20.Text = "Decrease Horizontal Spacing"
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "Decrease the horizontal spacing between the selected controls."
        SuperToolTip20.Items.Add(ToolTipTitleItem20)
        SuperToolTip20.Items.Add(ToolTipItem20)
        SuperToolTip20.MaxWidth = 210
        Me.CommandBarItem52.SuperTip = SuperToolTip20
        ' 
        ' CommandBarItem53
        ' 
        Me.CommandBarItem53.Caption = "Remove Horizontal Spacing"
        Me.CommandBarItem53.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.HorizSpaceConcatenate
        Me.CommandBarItem53.Enabled = False
        Me.CommandBarItem53.Id = 59
        Me.CommandBarItem53.Name = "CommandBarItem53"
        SuperToolTip21.FixedTooltipWidth = True
        ToolTipTitleItem21.Text = "Remove Horizontal Spacing"
        ToolTipItem21.LeftIndent = 6
        ToolTipItem21.Text = "Remove the horizontal spacing between the selected controls."
        SuperToolTip21.Items.Add(ToolTipTitleItem21)
        SuperToolTip21.Items.Add(ToolTipItem21)
        SuperToolTip21.MaxWidth = 210
        Me.CommandBarItem53.SuperTip = SuperToolTip21
        ' 
        ' CommandBarItem54
        ' 
        Me.CommandBarItem54.Caption = "Make Vertical Spacing Equal"
        Me.CommandBarItem54.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.VertSpaceMakeEqual
        Me.CommandBarItem54.Enabled = False
        Me.CommandBarItem54.Id = 60
        Me.CommandBarItem54.Name = "CommandBarItem54"
        SuperToolTip22.FixedTooltipWidth = True
        ToolTipTitleItem22.Text = "Make Vertical Spacing Equal"
        ToolTipItem22.LeftIndent = 6
        ToolTipItem22.Text = "Make the vertical spacing between the selected controls equal."
        SuperToolTip22.Items.Add(ToolTipTitleItem22)
        SuperToolTip22.Items.Add(ToolTipItem22)
        SuperToolTip22.MaxWidth = 210
        Me.CommandBarItem54.SuperTip = SuperToolTip22
        ' 
        ' CommandBarItem55
        ' 
        Me.CommandBarItem55.Caption = "Increase Vertical Spacing"
        Me.CommandBarItem55.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.VertSpaceIncrease
        Me.CommandBarItem55.Enabled = False
        Me.CommandBarItem55.Id = 61
        Me.CommandBarItem55.Name = "CommandBarItem55"
        SuperToolTip23.FixedTooltipWidth = True
        ToolTipTitleItem23.Text = "Increase Vertical Spacing"
        ToolTipItem23.LeftIndent = 6
        ToolTipItem23.Text = "Increase the vertical spacing between the selected controls."
        SuperToolTip23.Items.Add(ToolTipTitleItem23)
        SuperToolTip23.Items.Add(ToolTipItem23)
        SuperToolTip23.MaxWidth = 210
        Me.CommandBarItem55.SuperTip = SuperToolTip23
        ' 
        ' CommandBarItem56
        ' 
        Me.CommandBarItem56.Caption = "Decrease Vertical Spacing"
        Me.CommandBarItem56.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.VertSpaceDecrease
        Me.CommandBarItem56.Enabled = False
        Me.CommandBarItem56.Id = 62
        Me.CommandBarItem56.Name = "CommandBarItem56"
        SuperToolTip24.FixedTooltipWidth = True
        ToolTipTitleItem24.Text = "Decrease Vertical Spacing"
        ToolTipItem24.LeftIndent = 6
        ToolTipItem24.Text = "Decrease the vertical spacing between the selected controls."
        SuperToolTip24.Items.Add(ToolTipTitleItem24)
        SuperToolTip24.Items.Add(ToolTipItem24)
        SuperToolTip24.MaxWidth = 210
        Me.CommandBarItem56.SuperTip = SuperToolTip24
        ' 
        ' CommandBarItem57
        ' 
        Me.CommandBarItem57.Caption = "Remove Vertical Spacing"
        Me.CommandBarItem57.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.VertSpaceConcatenate
        Me.CommandBarItem57.Enabled = False
        Me.CommandBarItem57.Id = 63
        Me.CommandBarItem57.Name = "CommandBarItem57"
        SuperToolTip25.FixedTooltipWidth = True
        ToolTipTitleItem25.Text = "Remove Vertical Spacing"
        ToolTipItem25.LeftIndent = 6
        ToolTipItem25.Text = "Remove the vertical spacing between the selected controls."
        SuperToolTip25.Items.Add(ToolTipTitleItem25)
        SuperToolTip25.Items.Add(ToolTipItem25)
        SuperToolTip25.MaxWidth = 210
        Me.CommandBarItem57.SuperTip = SuperToolTip25
        ' 
        ' CommandBarItem58
        ' 
        Me.CommandBarItem58.Caption = "Center Horizontally"
        Me.CommandBarItem58.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.CenterHorizontally
        Me.CommandBarItem58.Enabled = False
        Me.CommandBarItem58.Id = 64
        Me.CommandBarItem58.Name = "CommandBarItem58"
        SuperToolTip26.FixedTooltipWidth = True
        ToolTipTitleItem26.Text = "Center Horizontally"
        ToolTipItem26.LeftIndent = 6
        ToolTipItem26.Text = "Horizontally center the selected controls within a band."
        SuperToolTip26.Items.Add(ToolTipTitleItem26)
        SuperToolTip26.Items.Add(ToolTipItem26)
        SuperToolTip26.MaxWidth = 210
        Me.CommandBarItem58.SuperTip = SuperToolTip26
        ' 
        ' CommandBarItem59
        ' 
        Me.CommandBarItem59.Caption = "Center Vertically"
        Me.CommandBarItem59.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.CenterVertically
        Me.CommandBarItem59.Enabled = False
        Me.CommandBarItem59.Id = 65
        Me.CommandBarItem59.Name = "CommandBarItem59"
        SuperToolTip27.FixedTooltipWidth = True
        ToolTipTitleItem27.Text = "Center Vertically"
        ToolTipItem27.LeftIndent = 6
        ToolTipItem27.Text = "Vertically center the selected controls within a band."
        SuperToolTip27.Items.Add(ToolTipTitleItem27)
        SuperToolTip27.Items.Add(ToolTipItem27)
        SuperToolTip27.MaxWidth = 210
        Me.CommandBarItem59.SuperTip = SuperToolTip27
        ' 
        ' CommandBarItem60
        ' 
        Me.CommandBarItem60.Caption = "Bring to Front"
        Me.CommandBarItem60.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.BringToFront
        Me.CommandBarItem60.Enabled = False
        Me.CommandBarItem60.Id = 66
        Me.CommandBarItem60.Name = "CommandBarItem60"
        SuperToolTip28.FixedTooltipWidth = True
        ToolTipTitleItem28.Text = "Bring to Front"
        ToolTipItem28.LeftIndent = 6
        ToolTipItem28.Text = "Bring the selected controls to the front."
        SuperToolTip28.Items.Add(ToolTipTitleItem28)
        SuperToolTip28.Items.Add(ToolTipItem28)
        SuperToolTip28.MaxWidth = 210
        Me.CommandBarItem60.SuperTip = SuperToolTip28
        ' 
        ' CommandBarItem61
        ' 
        Me.CommandBarItem61.Caption = "Send to Back"
        Me.CommandBarItem61.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SendToBack
        Me.CommandBarItem61.Enabled = False
        Me.CommandBarItem61.Id = 67
        Me.CommandBarItem61.Name = "CommandBarItem61"
        SuperToolTip29.FixedTooltipWidth = True
        ToolTipTitleItem29.Text = "Send to Back"
        ToolTipItem29.LeftIndent = 6
        ToolTipItem29.Text = "Move the selected controls to the back."
        SuperToolTip29.Items.Add(ToolTipTitleItem29)
        SuperToolTip29.Items.Add(ToolTipItem29)
        SuperToolTip29.MaxWidth = 210
        Me.CommandBarItem61.SuperTip = SuperToolTip29
        ' 
        ' CommandBarCheckItem1
        ' 
        Me.CommandBarCheckItem1.Caption = "Snap to Grid"
        Me.CommandBarCheckItem1.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CommandBarCheckItem1.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ToggleSnapToGrid
        Me.CommandBarCheckItem1.Enabled = False
        Me.CommandBarCheckItem1.Id = 68
        Me.CommandBarCheckItem1.Name = "CommandBarCheckItem1"
        SuperToolTip30.FixedTooltipWidth = True
        ToolTipTitleItem30.Text = "Snap to Grid"
        ToolTipItem30.LeftIndent = 6
        ToolTipItem30.Text = "Enable snapping to the snap grid."
        SuperToolTip30.Items.Add(ToolTipTitleItem30)
        SuperToolTip30.Items.Add(ToolTipItem30)
        SuperToolTip30.MaxWidth = 210
        Me.CommandBarCheckItem1.SuperTip = SuperToolTip30
        ' 
        ' CommandBarCheckItem2
        ' 
        Me.CommandBarCheckItem2.Caption = "Snap Lines"
        Me.CommandBarCheckItem2.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CommandBarCheckItem2.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ToggleSnapLines
        Me.CommandBarCheckItem2.Enabled = False
        Me.CommandBarCheckItem2.Id = 69
        Me.CommandBarCheckItem2.Name = "CommandBarCheckItem2"
        SuperToolTip31.FixedTooltipWidth = True
        ToolTipTitleItem31.Text = "Snap Lines"
        ToolTipItem31.LeftIndent = 6
        ToolTipItem31.Text = "Enable snapping to snap lines."
        SuperToolTip31.Items.Add(ToolTipTitleItem31)
        SuperToolTip31.Items.Add(ToolTipItem31)
        SuperToolTip31.MaxWidth = 210
        Me.CommandBarCheckItem2.SuperTip = SuperToolTip31
        ' 
        ' CommandBarItem62
        ' 
        Me.CommandBarItem62.Caption = "Fit Bounds to Container"
        Me.CommandBarItem62.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.FitBoundsToContainer
        Me.CommandBarItem62.Enabled = False
        Me.CommandBarItem62.Id = 70
        Me.CommandBarItem62.Name = "CommandBarItem62"
        SuperToolTip32.FixedTooltipWidth = True
        ToolTipTitleItem32.Text = "Fit Bounds to Container"
        ToolTipItem32.LeftIndent = 6
        ToolTipItem32.Text = "Adjust the control size to occupy all the available container space."
        SuperToolTip32.Items.Add(ToolTipTitleItem32)
        SuperToolTip32.Items.Add(ToolTipItem32)
        SuperToolTip32.MaxWidth = 210
        Me.CommandBarItem62.SuperTip = SuperToolTip32
        ' 
        ' CommandBarItem63
        ' 
        Me.CommandBarItem63.ActAsDropDown = True
        Me.CommandBarItem63.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.CommandBarItem63.Caption = "Size"
        Me.CommandBarItem63.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PaperKind
        Me.CommandBarItem63.Enabled = False
        Me.CommandBarItem63.Id = 71
        Me.CommandBarItem63.Name = "CommandBarItem63"
        SuperToolTip33.FixedTooltipWidth = True
        ToolTipTitleItem33.Text = "Choose Page Size"
        ToolTipItem33.LeftIndent = 6
        ToolTipItem33.Text = "Choose a commonly used paper size for a report or click More Paper Sizes to define your own size."
        SuperToolTip33.Items.Add(ToolTipTitleItem33)
        SuperToolTip33.Items.Add(ToolTipItem33)
        SuperToolTip33.MaxWidth = 210
        Me.CommandBarItem63.SuperTip = SuperToolTip33
        ' 
        ' CommandBarItem64
        ' 
        Me.CommandBarItem64.ActAsDropDown = True
        Me.CommandBarItem64.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.CommandBarItem64.Caption = "Orientation"
        Me.CommandBarItem64.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Landscape
        Me.CommandBarItem64.Enabled = False
        Me.CommandBarItem64.Id = 72
        Me.CommandBarItem64.Name = "CommandBarItem64"
        SuperToolTip34.FixedTooltipWidth = True
        ToolTipTitleItem34.Text = "Change Page Orientation"
        ToolTipItem34.LeftIndent = 6
        ToolTipItem34.Text = "Switch between portrait and landscape page layouts."
        SuperToolTip34.Items.Add(ToolTipTitleItem34)
        SuperToolTip34.Items.Add(ToolTipItem34)
        SuperToolTip34.MaxWidth = 210
        Me.CommandBarItem64.SuperTip = SuperToolTip34
        ' 
        ' CommandBarItem65
        ' 
        Me.CommandBarItem65.ActAsDropDown = True
        Me.CommandBarItem65.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.CommandBarItem65.Caption = "Margins"
        Me.CommandBarItem65.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.MarginsCommand
        Me.CommandBarItem65.Enabled = False
        Me.CommandBarItem65.Id = 73
        Me.CommandBarItem65.Name = "CommandBarItem65"
        SuperToolTip35.FixedTooltipWidth = True
        ToolTipTitleItem35.Text = "Adjust Margins"
        ToolTipItem35.LeftIndent = 6
        ToolTipItem35.Text = "Set margin sizes for a report. Choose from several commonly used formats or click Custom Margins to de" & "fine your own format."
        SuperToolTip35.Items.Add(ToolTipTitleItem35)
        SuperToolTip35.Items.Add(ToolTipItem35)
        SuperToolTip35.MaxWidth = 210
        Me.CommandBarItem65.SuperTip = SuperToolTip35
        ' 
        ' CommandColorBarItem4
        ' 
        Me.CommandColorBarItem4.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.CommandColorBarItem4.Caption = "Page Color"
        Me.CommandColorBarItem4.CloseSubMenuOnClickMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.CommandColorBarItem4.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.PageColor
        Me.CommandColorBarItem4.Enabled = False
        Me.CommandColorBarItem4.Id = 74
        Me.CommandColorBarItem4.Name = "CommandColorBarItem4"
        SuperToolTip36.FixedTooltipWidth = True
        ToolTipTitleItem36.Text = "Choose Page Color"
        ToolTipItem36.LeftIndent = 6
        ToolTipItem36.Text = "Select the background color for report pages."
        SuperToolTip36.Items.Add(ToolTipTitleItem36)
        SuperToolTip36.Items.Add(ToolTipItem36)
        SuperToolTip36.MaxWidth = 210
        Me.CommandColorBarItem4.SuperTip = SuperToolTip36
        ' 
        ' CommandBarItem66
        ' 
        Me.CommandBarItem66.Caption = "Watermark"
        Me.CommandBarItem66.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.Watermark
        Me.CommandBarItem66.Enabled = False
        Me.CommandBarItem66.Id = 75
        Me.CommandBarItem66.Name = "CommandBarItem66"
        SuperToolTip37.FixedTooltipWidth = True
        ToolTipTitleItem37.Text = "Add Watermark"
        ToolTipItem37.LeftIndent = 6
        ToolTipItem37.Text = "Insert ghost text or image behind the page content to indicate that a report requires special treatmen" & "t. Use the View tab to display a watermark at design time and use it as a template for a report."
        SuperToolTip37.Items.Add(ToolTipTitleItem37)
        SuperToolTip37.Items.Add(ToolTipItem37)
        SuperToolTip37.MaxWidth = 210
        Me.CommandBarItem66.SuperTip = SuperToolTip37
        ' 
        ' CommandBarItem67
        ' 
        Me.CommandBarItem67.Caption = "Printing Warnings"
        Me.CommandBarItem67.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ShowMarginsWarning
        Me.CommandBarItem67.Enabled = False
        Me.CommandBarItem67.Id = 76
        Me.CommandBarItem67.Name = "CommandBarItem67"
        SuperToolTip38.FixedTooltipWidth = True
        ToolTipTitleItem38.Text = "Show Printing Warnings"
        ToolTipItem38.LeftIndent = 6
        ToolTipItem38.Text = "Highlight report controls that overrun the right page margin to warn you about extra pages when printin" & "g the document."
        SuperToolTip38.Items.Add(ToolTipTitleItem38)
        SuperToolTip38.Items.Add(ToolTipItem38)
        SuperToolTip38.MaxWidth = 210
        Me.CommandBarItem67.SuperTip = SuperToolTip38
        ' 
        ' CommandBarItem68
        ' 
        Me.CommandBarItem68.Caption = "Export Warnings"
        Me.CommandBarItem68.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ShowExportWarnings
        Me.CommandBarItem68.Enabled = False
        Me.CommandBarItem68.Id = 77
        Me.CommandBarItem68.Name = "CommandBarItem68"
        SuperToolTip39.FixedTooltipWidth = True
        ToolTipTitleItem39.Text = "Show Export Warnings"
        ToolTipItem39.LeftIndent = 6
        ToolTipItem39.Text = "Highlight intersecting report controls to warn you about the possibility of corrupting the document lay" & "out when exporting the document to specific formats."
        SuperToolTip39.Items.Add(ToolTipTitleItem39)
        SuperToolTip39.Items.Add(ToolTipItem39)
        SuperToolTip39.MaxWidth = 210
        Me.CommandBarItem68.SuperTip = SuperToolTip39
        ' 
        ' CommandBarItem69
        ' 
        Me.CommandBarItem69.Caption = "Watermark"
        Me.CommandBarItem69.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ShowWatermark
        Me.CommandBarItem69.Enabled = False
        Me.CommandBarItem69.Id = 78
        Me.CommandBarItem69.Name = "CommandBarItem69"
        Me.CommandBarItem69.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        SuperToolTip40.FixedTooltipWidth = True
        ToolTipTitleItem40.Text = "Show Watermark"
        ToolTipItem40.LeftIndent = 6
        ToolTipItem40.Text = "Display the document's watermark on the design surface for the better design experience. Specify waterm" & "ark settings in the Page tab."
        SuperToolTip40.Items.Add(ToolTipTitleItem40)
        SuperToolTip40.Items.Add(ToolTipItem40)
        SuperToolTip40.MaxWidth = 210
        Me.CommandBarItem69.SuperTip = SuperToolTip40
        ' 
        ' CommandBarItem70
        ' 
        Me.CommandBarItem70.Caption = "Grid Lines"
        Me.CommandBarItem70.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ShowGrid
        Me.CommandBarItem70.Enabled = False
        Me.CommandBarItem70.Id = 79
        Me.CommandBarItem70.Name = "CommandBarItem70"
        Me.CommandBarItem70.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        SuperToolTip41.FixedTooltipWidth = True
        ToolTipTitleItem41.Text = "Show Grid Lines"
        ToolTipItem41.LeftIndent = 6
        ToolTipItem41.Text = "Show gridlines on the report surface for perfect control placement."
        SuperToolTip41.Items.Add(ToolTipTitleItem41)
        SuperToolTip41.Items.Add(ToolTipItem41)
        SuperToolTip41.MaxWidth = 210
        Me.CommandBarItem70.SuperTip = SuperToolTip41
        ' 
        ' CommandBarItem71
        ' 
        Me.CommandBarItem71.Caption = "Expand All"
        Me.CommandBarItem71.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ExpandAllBands
        Me.CommandBarItem71.Enabled = False
        Me.CommandBarItem71.Id = 80
        Me.CommandBarItem71.Name = "CommandBarItem71"
        SuperToolTip42.FixedTooltipWidth = True
        ToolTipTitleItem42.Text = "Expand All Bands"
        ToolTipItem42.LeftIndent = 6
        ToolTipItem42.Text = "Expand all bands on the design surface."
        SuperToolTip42.Items.Add(ToolTipTitleItem42)
        SuperToolTip42.Items.Add(ToolTipItem42)
        SuperToolTip42.MaxWidth = 210
        Me.CommandBarItem71.SuperTip = SuperToolTip42
        ' 
        ' CommandBarItem72
        ' 
        Me.CommandBarItem72.Caption = "Collapse All"
        Me.CommandBarItem72.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.CollapseAllBands
        Me.CommandBarItem72.Enabled = False
        Me.CommandBarItem72.Id = 81
        Me.CommandBarItem72.Name = "CommandBarItem72"
        SuperToolTip43.FixedTooltipWidth = True
        ToolTipTitleItem43.Text = "Collapse All Bands"
        ToolTipItem43.LeftIndent = 6
        ToolTipItem43.Text = "Collapse all bands on the design surface."
        SuperToolTip43.Items.Add(ToolTipTitleItem43)
        SuperToolTip43.Items.Add(ToolTipItem43)
        SuperToolTip43.MaxWidth = 210
        Me.CommandBarItem72.SuperTip = SuperToolTip43
        ' 
        ' CommandBarEditItem1
        ' 
        Me.CommandBarEditItem1.Caption = "Language"
        Me.CommandBarEditItem1.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.SetLocalizableComponentCulture
        Me.CommandBarEditItem1.Edit = Me.RepositoryItemLookUpEdit1
        Me.CommandBarEditItem1.EditWidth = 140
        Me.CommandBarEditItem1.Enabled = False
        Me.CommandBarEditItem1.Id = 82
        Me.CommandBarEditItem1.Name = "CommandBarEditItem1"
        SuperToolTip44.FixedTooltipWidth = True
        ToolTipTitleItem44.Text = "Language"
        ToolTipItem44.LeftIndent = 6
        ToolTipItem44.Text = "Specifies the language associated with the localizable property values. Every language can have its own" & " set of property values."
        SuperToolTip44.Items.Add(ToolTipTitleItem44)
        SuperToolTip44.Items.Add(ToolTipItem44)
        SuperToolTip44.MaxWidth = 210
        Me.CommandBarEditItem1.SuperTip = SuperToolTip44
        ' 
        ' RepositoryItemLookUpEdit1
        ' 
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        ' 
        ' CommandBarCheckItem3
        ' 
        Me.CommandBarCheckItem3.Caption = "Show Localizable Properties"
        Me.CommandBarCheckItem3.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.CommandBarCheckItem3.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ShowLocalizableProperties
        Me.CommandBarCheckItem3.Enabled = False
        Me.CommandBarCheckItem3.Id = 83
        Me.CommandBarCheckItem3.Name = "CommandBarCheckItem3"
        SuperToolTip45.FixedTooltipWidth = True
        ToolTipTitleItem45.Text = "Show Localizable Properties"
        ToolTipItem45.LeftIndent = 6
        ToolTipItem45.Text = "Filters the Properties window to display only localizable properties."
        SuperToolTip45.Items.Add(ToolTipTitleItem45)
        SuperToolTip45.Items.Add(ToolTipItem45)
        SuperToolTip45.MaxWidth = 210
        Me.CommandBarCheckItem3.SuperTip = SuperToolTip45
        ' 
        ' CommandBarItem73
        ' 
        Me.CommandBarItem73.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.CommandBarItem73.Caption = "Zoom"
        Me.CommandBarItem73.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ZoomCommand
        Me.CommandBarItem73.Enabled = False
        Me.CommandBarItem73.Id = 84
        Me.CommandBarItem73.Name = "CommandBarItem73"
        SuperToolTip46.FixedTooltipWidth = True
        ToolTipTitleItem46.Text = "Zoom"
        ToolTipItem46.LeftIndent = 6
        ToolTipItem46.Text = "Change the zoom level of the document designer."
        SuperToolTip46.Items.Add(ToolTipTitleItem46)
        SuperToolTip46.Items.Add(ToolTipItem46)
        SuperToolTip46.MaxWidth = 210
        Me.CommandBarItem73.SuperTip = SuperToolTip46
        ' 
        ' CommandBarItem74
        ' 
        Me.CommandBarItem74.Caption = "Zoom In"
        Me.CommandBarItem74.Command = DevExpress.XtraReports.UserDesigner.ReportCommand.ZoomIn
        Me.CommandBarItem74.Enabled = False
        Me.CommandBarItem74.Id = 85
        Me.CommandBarItem74.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Add), System.Windows.Forms.Keys))
        Me.CommandBarItem74.Name = "CommandBarItem74"
    End Sub
End Class
