Partial Class frmTransmit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransmit))
        Me.LayoutControlMain = New DevExpress.XtraLayout.LayoutControl()
        Me.lsvRemoteFiles = New System.Windows.Forms.ListView()
        Me.colFileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPermissions = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lsvLocalFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cboEDIConnection = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lstStatus = New System.Windows.Forms.ListBox()
        Me.gridResults = New DevExpress.XtraGrid.GridControl()
        Me.viewResults = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtFTPAddress = New DevExpress.XtraEditors.TextEdit()
        Me.txtFTPPort = New DevExpress.XtraEditors.TextEdit()
        Me.txtFTPUser = New DevExpress.XtraEditors.TextEdit()
        Me.txtFTPPassword = New DevExpress.XtraEditors.TextEdit()
        Me.cboFTPKeyExchange = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboFTPType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtFTPKeyFile = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtLocalDir = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtRemoteDir = New DevExpress.XtraEditors.TextEdit()
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdUpload = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdDownload = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSaveEDIChanges = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdConnect = New DevExpress.XtraEditors.SimpleButton()
        Me.cboTask = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboShowTasksAssignedTo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboShowTaskGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboShowTasksOfType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgResults = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgTask = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTask = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciShowTaskGroup = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciShowTasksAssignedTo = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciShowTasksOfType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgEDIConnection = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tabsEDIConnectionInfo = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.lcgSettings = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciFTPAddress = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPPort = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPKeyExchange = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPUser = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPPassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPKeyFile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciSaveEDIChanges = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEDIConnection = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgStatus = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciStatus = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgFileTransfer = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciLocalFiles = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRemoteFiles = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLocalFilePath = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRemoteFilePath = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlMain.SuspendLayout()
        CType(Me.cboEDIConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFTPKeyExchange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFTPType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPKeyFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocalDir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemoteDir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTask.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowTasksAssignedTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowTaskGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowTasksOfType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciShowTaskGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciShowTasksAssignedTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciShowTasksOfType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgEDIConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabsEDIConnectionInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPKeyExchange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPKeyFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSaveEDIChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEDIConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFileTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLocalFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRemoteFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLocalFilePath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRemoteFilePath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlMain
        '
        Me.LayoutControlMain.Controls.Add(Me.lsvRemoteFiles)
        Me.LayoutControlMain.Controls.Add(Me.lsvLocalFiles)
        Me.LayoutControlMain.Controls.Add(Me.cboEDIConnection)
        Me.LayoutControlMain.Controls.Add(Me.lstStatus)
        Me.LayoutControlMain.Controls.Add(Me.gridResults)
        Me.LayoutControlMain.Controls.Add(Me.txtFTPAddress)
        Me.LayoutControlMain.Controls.Add(Me.txtFTPPort)
        Me.LayoutControlMain.Controls.Add(Me.txtFTPUser)
        Me.LayoutControlMain.Controls.Add(Me.txtFTPPassword)
        Me.LayoutControlMain.Controls.Add(Me.cboFTPKeyExchange)
        Me.LayoutControlMain.Controls.Add(Me.cboFTPType)
        Me.LayoutControlMain.Controls.Add(Me.txtFTPKeyFile)
        Me.LayoutControlMain.Controls.Add(Me.txtLocalDir)
        Me.LayoutControlMain.Controls.Add(Me.txtRemoteDir)
        Me.LayoutControlMain.Controls.Add(Me.cmdDelete)
        Me.LayoutControlMain.Controls.Add(Me.cmdUpload)
        Me.LayoutControlMain.Controls.Add(Me.cmdDownload)
        Me.LayoutControlMain.Controls.Add(Me.cmdSaveEDIChanges)
        Me.LayoutControlMain.Controls.Add(Me.cmdConnect)
        Me.LayoutControlMain.Controls.Add(Me.cboTask)
        Me.LayoutControlMain.Controls.Add(Me.cboShowTasksAssignedTo)
        Me.LayoutControlMain.Controls.Add(Me.cboShowTaskGroup)
        Me.LayoutControlMain.Controls.Add(Me.cboShowTasksOfType)
        Me.LayoutControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlMain.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlMain.Name = "LayoutControlMain"
        Me.LayoutControlMain.Root = Me.Root
        Me.LayoutControlMain.Size = New System.Drawing.Size(823, 853)
        Me.LayoutControlMain.TabIndex = 0
        Me.LayoutControlMain.Text = "LayoutControl1"
        '
        'lsvRemoteFiles
        '
        Me.lsvRemoteFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFileName, Me.colSize, Me.colDate, Me.colPermissions})
        Me.lsvRemoteFiles.FullRowSelect = True
        Me.lsvRemoteFiles.HideSelection = False
        Me.lsvRemoteFiles.Location = New System.Drawing.Point(476, 553)
        Me.lsvRemoteFiles.Name = "lsvRemoteFiles"
        Me.lsvRemoteFiles.Size = New System.Drawing.Size(311, 264)
        Me.lsvRemoteFiles.TabIndex = 31
        Me.lsvRemoteFiles.UseCompatibleStateImageBehavior = False
        Me.lsvRemoteFiles.View = System.Windows.Forms.View.Details
        '
        'colFileName
        '
        Me.colFileName.Text = "File Name"
        Me.colFileName.Width = 178
        '
        'colSize
        '
        Me.colSize.Text = "File Size"
        Me.colSize.Width = 66
        '
        'colDate
        '
        Me.colDate.Text = "File Date"
        Me.colDate.Width = 69
        '
        'colPermissions
        '
        Me.colPermissions.Text = "Permissions"
        Me.colPermissions.Width = 1
        '
        'lsvLocalFiles
        '
        Me.lsvLocalFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lsvLocalFiles.FullRowSelect = True
        Me.lsvLocalFiles.HideSelection = False
        Me.lsvLocalFiles.Location = New System.Drawing.Point(36, 553)
        Me.lsvLocalFiles.Name = "lsvLocalFiles"
        Me.lsvLocalFiles.Size = New System.Drawing.Size(322, 264)
        Me.lsvLocalFiles.TabIndex = 28
        Me.lsvLocalFiles.UseCompatibleStateImageBehavior = False
        Me.lsvLocalFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File Name"
        Me.ColumnHeader1.Width = 178
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "File Size"
        Me.ColumnHeader2.Width = 78
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "File Date"
        Me.ColumnHeader3.Width = 69
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Permissions"
        Me.ColumnHeader4.Width = 0
        '
        'cboEDIConnection
        '
        Me.cboEDIConnection.Location = New System.Drawing.Point(157, 529)
        Me.cboEDIConnection.Name = "cboEDIConnection"
        Me.cboEDIConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEDIConnection.Size = New System.Drawing.Size(630, 20)
        Me.cboEDIConnection.StyleController = Me.LayoutControlMain
        Me.cboEDIConnection.TabIndex = 12
        '
        'lstStatus
        '
        Me.lstStatus.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.lstStatus.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lstStatus.FormattingEnabled = True
        Me.lstStatus.ItemHeight = 16
        Me.lstStatus.Location = New System.Drawing.Point(36, 529)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.Size = New System.Drawing.Size(751, 276)
        Me.lstStatus.TabIndex = 6
        '
        'gridResults
        '
        Me.gridResults.Location = New System.Drawing.Point(24, 138)
        Me.gridResults.MainView = Me.viewResults
        Me.gridResults.Name = "gridResults"
        Me.gridResults.Size = New System.Drawing.Size(775, 309)
        Me.gridResults.TabIndex = 4
        Me.gridResults.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewResults})
        '
        'viewResults
        '
        Me.viewResults.Appearance.SelectedRow.Options.UseBackColor = True
        Me.viewResults.Appearance.SelectedRow.Options.UseForeColor = True
        Me.viewResults.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.viewResults.GridControl = Me.gridResults
        Me.viewResults.GroupFormat = "[#image]{1} {2}"
        Me.viewResults.Name = "viewResults"
        Me.viewResults.OptionsBehavior.AutoExpandAllGroups = True
        Me.viewResults.OptionsBehavior.Editable = False
        Me.viewResults.OptionsBehavior.ReadOnly = True
        Me.viewResults.OptionsCustomization.AllowGroup = False
        Me.viewResults.OptionsSelection.CheckBoxSelectorColumnWidth = 50
        Me.viewResults.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewResults.OptionsSelection.EnableAppearanceHotTrackedRow = DevExpress.Utils.DefaultBoolean.[False]
        Me.viewResults.OptionsSelection.MultiSelect = True
        Me.viewResults.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.viewResults.OptionsSelection.ShowCheckBoxSelectorInGroupRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewResults.OptionsView.ShowGroupPanel = False
        Me.viewResults.OptionsView.ShowGroupPanelColumnsAsSingleRow = True
        '
        'txtFTPAddress
        '
        Me.txtFTPAddress.Location = New System.Drawing.Point(157, 553)
        Me.txtFTPAddress.Name = "txtFTPAddress"
        Me.txtFTPAddress.Size = New System.Drawing.Size(630, 20)
        Me.txtFTPAddress.StyleController = Me.LayoutControlMain
        Me.txtFTPAddress.TabIndex = 4
        '
        'txtFTPPort
        '
        Me.txtFTPPort.Location = New System.Drawing.Point(157, 577)
        Me.txtFTPPort.Name = "txtFTPPort"
        Me.txtFTPPort.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtFTPPort.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtFTPPort.Properties.MaskSettings.Set("autoHideDecimalSeparator", True)
        Me.txtFTPPort.Size = New System.Drawing.Size(630, 20)
        Me.txtFTPPort.StyleController = Me.LayoutControlMain
        Me.txtFTPPort.TabIndex = 5
        '
        'txtFTPUser
        '
        Me.txtFTPUser.Location = New System.Drawing.Point(157, 649)
        Me.txtFTPUser.Name = "txtFTPUser"
        Me.txtFTPUser.Size = New System.Drawing.Size(630, 20)
        Me.txtFTPUser.StyleController = Me.LayoutControlMain
        Me.txtFTPUser.TabIndex = 7
        '
        'txtFTPPassword
        '
        Me.txtFTPPassword.Location = New System.Drawing.Point(157, 673)
        Me.txtFTPPassword.Name = "txtFTPPassword"
        Me.txtFTPPassword.Size = New System.Drawing.Size(630, 20)
        Me.txtFTPPassword.StyleController = Me.LayoutControlMain
        Me.txtFTPPassword.TabIndex = 8
        '
        'cboFTPKeyExchange
        '
        Me.cboFTPKeyExchange.Location = New System.Drawing.Point(157, 625)
        Me.cboFTPKeyExchange.Name = "cboFTPKeyExchange"
        Me.cboFTPKeyExchange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFTPKeyExchange.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFTPKeyExchange.Size = New System.Drawing.Size(630, 20)
        Me.cboFTPKeyExchange.StyleController = Me.LayoutControlMain
        Me.cboFTPKeyExchange.TabIndex = 9
        '
        'cboFTPType
        '
        Me.cboFTPType.Location = New System.Drawing.Point(157, 601)
        Me.cboFTPType.Name = "cboFTPType"
        Me.cboFTPType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFTPType.Properties.Items.AddRange(New Object() {"SFTP", "FTPS", "FTP"})
        Me.cboFTPType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFTPType.Size = New System.Drawing.Size(630, 20)
        Me.cboFTPType.StyleController = Me.LayoutControlMain
        Me.cboFTPType.TabIndex = 10
        '
        'txtFTPKeyFile
        '
        Me.txtFTPKeyFile.Location = New System.Drawing.Point(157, 697)
        Me.txtFTPKeyFile.Name = "txtFTPKeyFile"
        Me.txtFTPKeyFile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFTPKeyFile.Size = New System.Drawing.Size(630, 20)
        Me.txtFTPKeyFile.StyleController = Me.LayoutControlMain
        Me.txtFTPKeyFile.TabIndex = 11
        '
        'txtLocalDir
        '
        Me.txtLocalDir.Location = New System.Drawing.Point(157, 529)
        Me.txtLocalDir.Name = "txtLocalDir"
        Me.txtLocalDir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtLocalDir.Size = New System.Drawing.Size(201, 20)
        Me.txtLocalDir.StyleController = Me.LayoutControlMain
        Me.txtLocalDir.TabIndex = 32
        '
        'txtRemoteDir
        '
        Me.txtRemoteDir.Location = New System.Drawing.Point(597, 529)
        Me.txtRemoteDir.Name = "txtRemoteDir"
        Me.txtRemoteDir.Size = New System.Drawing.Size(190, 20)
        Me.txtRemoteDir.StyleController = Me.LayoutControlMain
        Me.txtRemoteDir.TabIndex = 33
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(362, 686)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(110, 22)
        Me.cmdDelete.StyleController = Me.LayoutControlMain
        Me.cmdDelete.TabIndex = 34
        Me.cmdDelete.Text = "Delete >"
        '
        'cmdUpload
        '
        Me.cmdUpload.Location = New System.Drawing.Point(362, 660)
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.Size = New System.Drawing.Size(110, 22)
        Me.cmdUpload.StyleController = Me.LayoutControlMain
        Me.cmdUpload.TabIndex = 35
        Me.cmdUpload.Text = "Upload >"
        '
        'cmdDownload
        '
        Me.cmdDownload.Location = New System.Drawing.Point(362, 634)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(110, 22)
        Me.cmdDownload.StyleController = Me.LayoutControlMain
        Me.cmdDownload.TabIndex = 36
        Me.cmdDownload.Text = "< Download"
        '
        'cmdSaveEDIChanges
        '
        Me.cmdSaveEDIChanges.Location = New System.Drawing.Point(413, 721)
        Me.cmdSaveEDIChanges.Name = "cmdSaveEDIChanges"
        Me.cmdSaveEDIChanges.Size = New System.Drawing.Size(374, 22)
        Me.cmdSaveEDIChanges.StyleController = Me.LayoutControlMain
        Me.cmdSaveEDIChanges.TabIndex = 37
        Me.cmdSaveEDIChanges.Text = "Save EDI Changes"
        '
        'cmdConnect
        '
        Me.cmdConnect.Location = New System.Drawing.Point(36, 721)
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(373, 22)
        Me.cmdConnect.StyleController = Me.LayoutControlMain
        Me.cmdConnect.TabIndex = 38
        Me.cmdConnect.Text = "Test Connect"
        '
        'cboTask
        '
        Me.cboTask.Location = New System.Drawing.Point(145, 68)
        Me.cboTask.Name = "cboTask"
        Me.cboTask.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTask.Size = New System.Drawing.Size(654, 20)
        Me.cboTask.StyleController = Me.LayoutControlMain
        Me.cboTask.TabIndex = 39
        '
        'cboShowTasksAssignedTo
        '
        Me.cboShowTasksAssignedTo.EditValue = "All"
        Me.cboShowTasksAssignedTo.Location = New System.Drawing.Point(145, 44)
        Me.cboShowTasksAssignedTo.Name = "cboShowTasksAssignedTo"
        Me.cboShowTasksAssignedTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowTasksAssignedTo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowTasksAssignedTo.Size = New System.Drawing.Size(141, 20)
        Me.cboShowTasksAssignedTo.StyleController = Me.LayoutControlMain
        Me.cboShowTasksAssignedTo.TabIndex = 8
        '
        'cboShowTaskGroup
        '
        Me.cboShowTaskGroup.EditValue = "All"
        Me.cboShowTaskGroup.Location = New System.Drawing.Point(411, 44)
        Me.cboShowTaskGroup.Name = "cboShowTaskGroup"
        Me.cboShowTaskGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowTaskGroup.Properties.Items.AddRange(New Object() {"All"})
        Me.cboShowTaskGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowTaskGroup.Size = New System.Drawing.Size(95, 20)
        Me.cboShowTaskGroup.StyleController = Me.LayoutControlMain
        Me.cboShowTaskGroup.TabIndex = 10
        '
        'cboShowTasksOfType
        '
        Me.cboShowTasksOfType.EditValue = "Claims"
        Me.cboShowTasksOfType.Enabled = False
        Me.cboShowTasksOfType.Location = New System.Drawing.Point(631, 44)
        Me.cboShowTasksOfType.Name = "cboShowTasksOfType"
        Me.cboShowTasksOfType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowTasksOfType.Properties.Items.AddRange(New Object() {"All", "Claims", "Statements", "Checks", "Appointments"})
        Me.cboShowTasksOfType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowTasksOfType.Size = New System.Drawing.Size(168, 20)
        Me.cboShowTasksOfType.StyleController = Me.LayoutControlMain
        Me.cboShowTasksOfType.TabIndex = 9
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgResults, Me.lcgTask, Me.lcgEDIConnection})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(823, 853)
        Me.Root.TextVisible = False
        '
        'lcgResults
        '
        Me.lcgResults.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Excel", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Print", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Transmit", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgResults.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgResults.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1})
        Me.lcgResults.Location = New System.Drawing.Point(0, 92)
        Me.lcgResults.Name = "lcgResults"
        Me.lcgResults.Size = New System.Drawing.Size(803, 359)
        Me.lcgResults.Text = "Results"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.gridResults
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(779, 313)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lcgTask
        '
        Me.lcgTask.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTask, Me.lciShowTaskGroup, Me.lciShowTasksAssignedTo, Me.lciShowTasksOfType})
        Me.lcgTask.Location = New System.Drawing.Point(0, 0)
        Me.lcgTask.Name = "lcgTask"
        Me.lcgTask.Size = New System.Drawing.Size(803, 92)
        Me.lcgTask.Text = "Task"
        '
        'lciTask
        '
        Me.lciTask.Control = Me.cboTask
        Me.lciTask.Location = New System.Drawing.Point(0, 24)
        Me.lciTask.Name = "lciTask"
        Me.lciTask.Size = New System.Drawing.Size(779, 24)
        Me.lciTask.Text = "Task"
        Me.lciTask.TextSize = New System.Drawing.Size(117, 13)
        '
        'lciShowTaskGroup
        '
        Me.lciShowTaskGroup.Control = Me.cboShowTaskGroup
        Me.lciShowTaskGroup.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciShowTaskGroup.CustomizationFormText = "Task Group"
        Me.lciShowTaskGroup.Location = New System.Drawing.Point(266, 0)
        Me.lciShowTaskGroup.Name = "lciShowTaskGroup"
        Me.lciShowTaskGroup.Size = New System.Drawing.Size(220, 24)
        Me.lciShowTaskGroup.Text = "Task Group"
        Me.lciShowTaskGroup.TextSize = New System.Drawing.Size(117, 13)
        '
        'lciShowTasksAssignedTo
        '
        Me.lciShowTasksAssignedTo.Control = Me.cboShowTasksAssignedTo
        Me.lciShowTasksAssignedTo.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciShowTasksAssignedTo.CustomizationFormText = "Show Tasks Assigned To"
        Me.lciShowTasksAssignedTo.Location = New System.Drawing.Point(0, 0)
        Me.lciShowTasksAssignedTo.Name = "lciShowTasksAssignedTo"
        Me.lciShowTasksAssignedTo.Size = New System.Drawing.Size(266, 24)
        Me.lciShowTasksAssignedTo.Text = "Show Tasks Assigned To"
        Me.lciShowTasksAssignedTo.TextSize = New System.Drawing.Size(117, 13)
        '
        'lciShowTasksOfType
        '
        Me.lciShowTasksOfType.Control = Me.cboShowTasksOfType
        Me.lciShowTasksOfType.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciShowTasksOfType.CustomizationFormText = "Show Tasks Of Type"
        Me.lciShowTasksOfType.Location = New System.Drawing.Point(486, 0)
        Me.lciShowTasksOfType.Name = "lciShowTasksOfType"
        Me.lciShowTasksOfType.Size = New System.Drawing.Size(293, 24)
        Me.lciShowTasksOfType.Text = "Show Tasks Of Type"
        Me.lciShowTasksOfType.TextSize = New System.Drawing.Size(117, 13)
        '
        'lcgEDIConnection
        '
        Me.lcgEDIConnection.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabsEDIConnectionInfo})
        Me.lcgEDIConnection.Location = New System.Drawing.Point(0, 451)
        Me.lcgEDIConnection.Name = "lcgEDIConnection"
        Me.lcgEDIConnection.Size = New System.Drawing.Size(803, 382)
        Me.lcgEDIConnection.Text = "EDI Connection"
        '
        'tabsEDIConnectionInfo
        '
        Me.tabsEDIConnectionInfo.Location = New System.Drawing.Point(0, 0)
        Me.tabsEDIConnectionInfo.Name = "tabsEDIConnectionInfo"
        Me.tabsEDIConnectionInfo.SelectedTabPage = Me.lcgStatus
        Me.tabsEDIConnectionInfo.Size = New System.Drawing.Size(779, 338)
        Me.tabsEDIConnectionInfo.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgStatus, Me.lcgSettings, Me.lcgFileTransfer})
        '
        'lcgSettings
        '
        Me.lcgSettings.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFTPAddress, Me.lciFTPPort, Me.lciFTPType, Me.lciFTPKeyExchange, Me.lciFTPUser, Me.lciFTPPassword, Me.lciFTPKeyFile, Me.EmptySpaceItem1, Me.lciSaveEDIChanges, Me.lciEDIConnection, Me.LayoutControlItem2})
        Me.lcgSettings.Location = New System.Drawing.Point(0, 0)
        Me.lcgSettings.Name = "lcgSettings"
        Me.lcgSettings.Size = New System.Drawing.Size(755, 292)
        Me.lcgSettings.Text = "Settings"
        '
        'lciFTPAddress
        '
        Me.lciFTPAddress.Control = Me.txtFTPAddress
        Me.lciFTPAddress.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFTPAddress.CustomizationFormText = "Address"
        Me.lciFTPAddress.Location = New System.Drawing.Point(0, 24)
        Me.lciFTPAddress.Name = "lciFTPAddress"
        Me.lciFTPAddress.Size = New System.Drawing.Size(755, 24)
        Me.lciFTPAddress.Text = "Address"
        Me.lciFTPAddress.TextSize = New System.Drawing.Size(117, 13)
        '
        'lciFTPPort
        '
        Me.lciFTPPort.Control = Me.txtFTPPort
        Me.lciFTPPort.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFTPPort.CustomizationFormText = "Port"
        Me.lciFTPPort.Location = New System.Drawing.Point(0, 48)
        Me.lciFTPPort.Name = "lciFTPPort"
        Me.lciFTPPort.Size = New System.Drawing.Size(755, 24)
        Me.lciFTPPort.Text = "Port"
        Me.lciFTPPort.TextSize = New System.Drawing.Size(117, 13)
        '
        'lciFTPType
        '
        Me.lciFTPType.Control = Me.cboFTPType
        Me.lciFTPType.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFTPType.CustomizationFormText = "Type"
        Me.lciFTPType.Location = New System.Drawing.Point(0, 72)
        Me.lciFTPType.Name = "lciFTPType"
        Me.lciFTPType.Size = New System.Drawing.Size(755, 24)
        Me.lciFTPType.Text = "Type"
        Me.lciFTPType.TextSize = New System.Drawing.Size(117, 13)
        '
        'lciFTPKeyExchange
        '
        Me.lciFTPKeyExchange.Control = Me.cboFTPKeyExchange
        Me.lciFTPKeyExchange.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFTPKeyExchange.CustomizationFormText = "Key Exchange"
        Me.lciFTPKeyExchange.Location = New System.Drawing.Point(0, 96)
        Me.lciFTPKeyExchange.Name = "lciFTPKeyExchange"
        Me.lciFTPKeyExchange.Size = New System.Drawing.Size(755, 24)
        Me.lciFTPKeyExchange.Text = "Key Exchange"
        Me.lciFTPKeyExchange.TextSize = New System.Drawing.Size(117, 13)
        '
        'lciFTPUser
        '
        Me.lciFTPUser.Control = Me.txtFTPUser
        Me.lciFTPUser.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFTPUser.CustomizationFormText = "User"
        Me.lciFTPUser.Location = New System.Drawing.Point(0, 120)
        Me.lciFTPUser.Name = "lciFTPUser"
        Me.lciFTPUser.Size = New System.Drawing.Size(755, 24)
        Me.lciFTPUser.Text = "User"
        Me.lciFTPUser.TextSize = New System.Drawing.Size(117, 13)
        '
        'lciFTPPassword
        '
        Me.lciFTPPassword.Control = Me.txtFTPPassword
        Me.lciFTPPassword.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFTPPassword.CustomizationFormText = "Password"
        Me.lciFTPPassword.Location = New System.Drawing.Point(0, 144)
        Me.lciFTPPassword.Name = "lciFTPPassword"
        Me.lciFTPPassword.Size = New System.Drawing.Size(755, 24)
        Me.lciFTPPassword.Text = "Password"
        Me.lciFTPPassword.TextSize = New System.Drawing.Size(117, 13)
        '
        'lciFTPKeyFile
        '
        Me.lciFTPKeyFile.Control = Me.txtFTPKeyFile
        Me.lciFTPKeyFile.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFTPKeyFile.CustomizationFormText = "Key File"
        Me.lciFTPKeyFile.Location = New System.Drawing.Point(0, 168)
        Me.lciFTPKeyFile.Name = "lciFTPKeyFile"
        Me.lciFTPKeyFile.Size = New System.Drawing.Size(755, 24)
        Me.lciFTPKeyFile.Text = "Key File"
        Me.lciFTPKeyFile.TextSize = New System.Drawing.Size(117, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 218)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(755, 74)
        '
        'lciSaveEDIChanges
        '
        Me.lciSaveEDIChanges.Control = Me.cmdSaveEDIChanges
        Me.lciSaveEDIChanges.Location = New System.Drawing.Point(377, 192)
        Me.lciSaveEDIChanges.Name = "lciSaveEDIChanges"
        Me.lciSaveEDIChanges.Size = New System.Drawing.Size(378, 26)
        Me.lciSaveEDIChanges.Text = "Save EDI Changes"
        Me.lciSaveEDIChanges.TextVisible = False
        '
        'lciEDIConnection
        '
        Me.lciEDIConnection.Control = Me.cboEDIConnection
        Me.lciEDIConnection.Location = New System.Drawing.Point(0, 0)
        Me.lciEDIConnection.Name = "lciEDIConnection"
        Me.lciEDIConnection.Size = New System.Drawing.Size(755, 24)
        Me.lciEDIConnection.Text = "EDI Connection"
        Me.lciEDIConnection.TextSize = New System.Drawing.Size(117, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cmdConnect
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 192)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(377, 26)
        Me.LayoutControlItem2.TextVisible = False
        '
        'lcgStatus
        '
        Me.lcgStatus.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciStatus})
        Me.lcgStatus.Location = New System.Drawing.Point(0, 0)
        Me.lcgStatus.Name = "lcgStatus"
        Me.lcgStatus.Size = New System.Drawing.Size(755, 292)
        Me.lcgStatus.Text = "Current Activity"
        '
        'lciStatus
        '
        Me.lciStatus.Control = Me.lstStatus
        Me.lciStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciStatus.Name = "lciStatus"
        Me.lciStatus.Size = New System.Drawing.Size(755, 292)
        Me.lciStatus.Text = "Current Activity"
        Me.lciStatus.TextVisible = False
        '
        'lcgFileTransfer
        '
        Me.lcgFileTransfer.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciLocalFiles, Me.lciRemoteFiles, Me.lciLocalFilePath, Me.lciRemoteFilePath, Me.EmptySpaceItem2, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.EmptySpaceItem3})
        Me.lcgFileTransfer.Location = New System.Drawing.Point(0, 0)
        Me.lcgFileTransfer.Name = "lcgFileTransfer"
        Me.lcgFileTransfer.Size = New System.Drawing.Size(755, 292)
        Me.lcgFileTransfer.Text = "File Transfer"
        '
        'lciLocalFiles
        '
        Me.lciLocalFiles.Control = Me.lsvLocalFiles
        Me.lciLocalFiles.Location = New System.Drawing.Point(0, 24)
        Me.lciLocalFiles.Name = "lciLocalFiles"
        Me.lciLocalFiles.Size = New System.Drawing.Size(326, 268)
        Me.lciLocalFiles.Text = "Local Files"
        Me.lciLocalFiles.TextVisible = False
        '
        'lciRemoteFiles
        '
        Me.lciRemoteFiles.Control = Me.lsvRemoteFiles
        Me.lciRemoteFiles.Location = New System.Drawing.Point(440, 24)
        Me.lciRemoteFiles.Name = "lciRemoteFiles"
        Me.lciRemoteFiles.Size = New System.Drawing.Size(315, 268)
        Me.lciRemoteFiles.Text = "Remote Files"
        Me.lciRemoteFiles.TextVisible = False
        '
        'lciLocalFilePath
        '
        Me.lciLocalFilePath.Control = Me.txtLocalDir
        Me.lciLocalFilePath.Location = New System.Drawing.Point(0, 0)
        Me.lciLocalFilePath.Name = "lciLocalFilePath"
        Me.lciLocalFilePath.Size = New System.Drawing.Size(326, 24)
        Me.lciLocalFilePath.Text = "Local File Path"
        Me.lciLocalFilePath.TextSize = New System.Drawing.Size(117, 13)
        '
        'lciRemoteFilePath
        '
        Me.lciRemoteFilePath.Control = Me.txtRemoteDir
        Me.lciRemoteFilePath.Location = New System.Drawing.Point(440, 0)
        Me.lciRemoteFilePath.Name = "lciRemoteFilePath"
        Me.lciRemoteFilePath.Size = New System.Drawing.Size(315, 24)
        Me.lciRemoteFilePath.Text = "Remote File Path"
        Me.lciRemoteFilePath.TextSize = New System.Drawing.Size(117, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(326, 0)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(114, 105)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.cmdDelete
        Me.LayoutControlItem4.Location = New System.Drawing.Point(326, 157)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(114, 26)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.cmdUpload
        Me.LayoutControlItem5.Location = New System.Drawing.Point(326, 131)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(114, 26)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.cmdDownload
        Me.LayoutControlItem6.Location = New System.Drawing.Point(326, 105)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(114, 26)
        Me.LayoutControlItem6.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(326, 183)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(114, 109)
        '
        'frmTransmit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(823, 853)
        Me.Controls.Add(Me.LayoutControlMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTransmit"
        Me.Text = "Transmit Claims"
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlMain.ResumeLayout(False)
        CType(Me.cboEDIConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFTPKeyExchange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFTPType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPKeyFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocalDir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemoteDir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTask.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowTasksAssignedTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowTaskGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowTasksOfType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShowTaskGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShowTasksAssignedTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShowTasksOfType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgEDIConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabsEDIConnectionInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPKeyExchange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPKeyFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSaveEDIChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEDIConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFileTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLocalFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRemoteFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLocalFilePath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRemoteFilePath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
