Partial Class frmEDIConnection
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEDIConnection))
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tbrPatients = New System.Windows.Forms.ToolStrip()
        Me.cmdFirst = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrevious = New System.Windows.Forms.ToolStripButton()
        Me.txtQCode = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdLayout = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuCustomizeLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdNext = New System.Windows.Forms.ToolStripButton()
        Me.cmdLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdLookup = New System.Windows.Forms.ToolStripButton()
        Me.cmdCopyConnection = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.layoutControlEDI = New DevExpress.XtraLayout.LayoutControl()
        Me.lupFileType = New DevExpress.XtraEditors.LookUpEdit()
        Me.flxFTPDownloadPaths = New System.Windows.Forms.DataGridView()
        Me.colDLOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDLPath1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDLPattern = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDLDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.txtSubmitterID = New DevExpress.XtraEditors.TextEdit()
        Me.txtConnectionName = New DevExpress.XtraEditors.TextEdit()
        Me.txtSubmitterLast = New DevExpress.XtraEditors.TextEdit()
        Me.txtSubmitterFIrst = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactName = New DevExpress.XtraEditors.TextEdit()
        Me.cboTestProd = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboCommMethod = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtCommunicationsAddress = New DevExpress.XtraEditors.TextEdit()
        Me.txtUserName = New DevExpress.XtraEditors.TextEdit()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.cboKeyAlgorithm = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtUploadPath = New DevExpress.XtraEditors.TextEdit()
        Me.txtCommunicationsPort = New DevExpress.XtraEditors.TextEdit()
        Me.txtRename = New DevExpress.XtraEditors.TextEdit()
        Me.txtCompress = New DevExpress.XtraEditors.TextEdit()
        Me.txtEncryptionPassword = New DevExpress.XtraEditors.TextEdit()
        Me.cmdTestConnect = New DevExpress.XtraEditors.SimpleButton()
        Me.cboSubmitterType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtToken = New DevExpress.XtraEditors.TextEdit()
        Me.txtServiceID = New DevExpress.XtraEditors.TextEdit()
        Me.txtReceiverName = New DevExpress.XtraEditors.TextEdit()
        Me.txtReceiverID = New DevExpress.XtraEditors.TextEdit()
        Me.txtFilePath = New DevExpress.XtraEditors.ButtonEdit()
        Me.cboFileOptions = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtKeyFile = New DevExpress.XtraEditors.ButtonEdit()
        Me.lcgEDIConnections = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgSubmitterInformation = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciContactEmail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactPhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSubmitterLastName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSubType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSubmitterID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSubmitterFirst = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTestProd = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgCommunication = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciCommMethod = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUploadPath = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAddress = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUserName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPort = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTestPath = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciKeyAlgorithm = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciToken = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgFTPDownloads = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciFTPDownloadPaths1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciKeyFile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciServiceID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcglNaming = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciEncryptionPassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRename = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFileOptions1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCompressFiles = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFileFolder1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgReceiver = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciReceiverName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciReceiverID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgFileType = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciFileType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgConnectionName = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciConnectionName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.flxInsuranceCompanies = New System.Windows.Forms.DataGridView()
        Me.colInsUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colINSQCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsClaimChanged = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsClmQCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsClaimPayerID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsEligChanged = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsEligQCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsEligPayerID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsRTChanged = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsRTQCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsRTPayerID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cboBulkInsuranceUpdate = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LayoutInsuranceUpdate = New DevExpress.XtraLayout.LayoutControl()
        Me.cmdBulkUpdateInsurance = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgInsuranceCompanies = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciInsuranceCompanies = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInsuranceBulkActions = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciActionButton = New DevExpress.XtraLayout.LayoutControlItem()
        Me.gridPayerIDs = New DevExpress.XtraGrid.GridControl()
        Me.viewPayerIDs = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cdlImportPayerIDs = New System.Windows.Forms.OpenFileDialog()
        Me.tabsEDIConnections = New System.Windows.Forms.TabControl()
        Me.tabGeneral = New System.Windows.Forms.TabPage()
        Me.tabCompanionGuide = New System.Windows.Forms.TabPage()
        Me.flxCompanionGuideP = New System.Windows.Forms.DataGridView()
        Me.colUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSegmentIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLoop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colElement = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFormat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrCompanionGuideP = New System.Windows.Forms.ToolStrip()
        Me.cmdAddMatrix = New System.Windows.Forms.ToolStripButton()
        Me.cmdEditMatrix = New System.Windows.Forms.ToolStripButton()
        Me.cmdDeleteMatrix = New System.Windows.Forms.ToolStripButton()
        Me.cboCompanionGuideType = New System.Windows.Forms.ToolStripComboBox()
        Me.lblCompanionGuideFor = New System.Windows.Forms.ToolStripLabel()
        Me.tabPayerIDs = New System.Windows.Forms.TabPage()
        Me.tbrPayerIDTop = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cboPayerIDSource = New System.Windows.Forms.ToolStripComboBox()
        Me.cmdImport = New System.Windows.Forms.ToolStripButton()
        Me.sepImportPayerIDs = New System.Windows.Forms.ToolStripSeparator()
        Me.prgBarImport = New System.Windows.Forms.ToolStripProgressBar()
        Me.tabUpDateInsurance = New System.Windows.Forms.TabPage()
        Me.ckCreateFile11 = New DevExpress.XtraEditors.CheckEdit()
        Me.FolderBrowser = New DevExpress.XtraEditors.XtraFolderBrowserDialog(Me.components)
        Me.dlgOpenKeyFile = New DevExpress.XtraEditors.XtraOpenFileDialog(Me.components)
        Me.tbrPatients.SuspendLayout()
        CType(Me.layoutControlEDI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutControlEDI.SuspendLayout()
        CType(Me.lupFileType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxFTPDownloadPaths, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubmitterID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConnectionName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubmitterLast.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubmitterFIrst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTestProd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCommMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommunicationsAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboKeyAlgorithm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUploadPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommunicationsPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRename.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEncryptionPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSubmitterType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToken.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceiverName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceiverID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFileOptions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKeyFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgEDIConnections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSubmitterInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSubmitterLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSubType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSubmitterID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSubmitterFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTestProd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCommunication, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCommMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUploadPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTestPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciKeyAlgorithm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciToken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFTPDownloads, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPDownloadPaths1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciKeyFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciServiceID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcglNaming, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEncryptionPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFileOptions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCompressFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFileFolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgReceiver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReceiverName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReceiverID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFileType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFileType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgConnectionName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConnectionName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxInsuranceCompanies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBulkInsuranceUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutInsuranceUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutInsuranceUpdate.SuspendLayout()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgInsuranceCompanies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInsuranceCompanies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInsuranceBulkActions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciActionButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPayerIDs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewPayerIDs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabsEDIConnections.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabCompanionGuide.SuspendLayout()
        CType(Me.flxCompanionGuideP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrCompanionGuideP.SuspendLayout()
        Me.tabPayerIDs.SuspendLayout()
        Me.tbrPayerIDTop.SuspendLayout()
        Me.tabUpDateInsurance.SuspendLayout()
        CType(Me.ckCreateFile11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrPatients
        '
        Me.tbrPatients.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFirst, Me.cmdPrevious, Me.txtQCode, Me.cmdLayout, Me.cmdSave, Me.cmdNext, Me.cmdLast, Me.ToolStripSeparator1, Me.cmdLookup, Me.cmdCopyConnection, Me.cmdDelete, Me.cmdAdd})
        Me.tbrPatients.Location = New System.Drawing.Point(0, 0)
        Me.tbrPatients.Name = "tbrPatients"
        Me.tbrPatients.Size = New System.Drawing.Size(896, 25)
        Me.tbrPatients.TabIndex = 2
        Me.tbrPatients.Text = "ToolStrip1"
        '
        'cmdFirst
        '
        Me.cmdFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdFirst.Image = CType(resources.GetObject("cmdFirst.Image"), System.Drawing.Image)
        Me.cmdFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(23, 22)
        Me.cmdFirst.Text = "|<"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdPrevious.Image = CType(resources.GetObject("cmdPrevious.Image"), System.Drawing.Image)
        Me.cmdPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(23, 22)
        Me.cmdPrevious.Text = "<"
        '
        'txtQCode
        '
        Me.txtQCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtQCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtQCode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtQCode.Name = "txtQCode"
        Me.txtQCode.Size = New System.Drawing.Size(100, 25)
        '
        'cmdLayout
        '
        Me.cmdLayout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdLayout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLayout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustomizeLayout, Me.mnuSaveLayout, Me.mnuLoadLayout, Me.ToolStripSeparator5})
        Me.cmdLayout.Image = My.Resources.Resources.design2
        Me.cmdLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLayout.Name = "cmdLayout"
        Me.cmdLayout.Size = New System.Drawing.Size(29, 22)
        Me.cmdLayout.Text = "Layout"
        '
        'mnuCustomizeLayout
        '
        Me.mnuCustomizeLayout.Name = "mnuCustomizeLayout"
        Me.mnuCustomizeLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuCustomizeLayout.Text = "Customize Layout"
        '
        'mnuSaveLayout
        '
        Me.mnuSaveLayout.Name = "mnuSaveLayout"
        Me.mnuSaveLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuSaveLayout.Text = "Save Layout"
        '
        'mnuLoadLayout
        '
        Me.mnuLoadLayout.Name = "mnuLoadLayout"
        Me.mnuLoadLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuLoadLayout.Text = "Load Layout"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(166, 6)
        '
        'cmdSave
        '
        Me.cmdSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdSave.Text = "&Save"
        '
        'cmdNext
        '
        Me.cmdNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 22)
        Me.cmdNext.Text = ">"
        '
        'cmdLast
        '
        Me.cmdLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdLast.Image = CType(resources.GetObject("cmdLast.Image"), System.Drawing.Image)
        Me.cmdLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(23, 22)
        Me.cmdLast.Text = ">|"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdLookup
        '
        Me.cmdLookup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLookup.Image = My.Resources.Resources.lookup
        Me.cmdLookup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(23, 22)
        Me.cmdLookup.Text = "ToolStripButton3"
        '
        'cmdCopyConnection
        '
        Me.cmdCopyConnection.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdCopyConnection.Image = My.Resources.Resources.copy
        Me.cmdCopyConnection.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCopyConnection.Name = "cmdCopyConnection"
        Me.cmdCopyConnection.Size = New System.Drawing.Size(55, 22)
        Me.cmdCopyConnection.Text = "Copy"
        '
        'cmdDelete
        '
        Me.cmdDelete.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdDelete.Image = My.Resources.Resources.delete
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 22)
        Me.cmdDelete.Text = "&Delete"
        '
        'cmdAdd
        '
        Me.cmdAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAdd.Image = My.Resources.Resources.add
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 22)
        Me.cmdAdd.Text = "&Add"
        '
        'layoutControlEDI
        '
        Me.layoutControlEDI.Controls.Add(Me.lupFileType)
        Me.layoutControlEDI.Controls.Add(Me.flxFTPDownloadPaths)
        Me.layoutControlEDI.Controls.Add(Me.txtSubmitterID)
        Me.layoutControlEDI.Controls.Add(Me.txtConnectionName)
        Me.layoutControlEDI.Controls.Add(Me.txtSubmitterLast)
        Me.layoutControlEDI.Controls.Add(Me.txtSubmitterFIrst)
        Me.layoutControlEDI.Controls.Add(Me.txtContactPhone)
        Me.layoutControlEDI.Controls.Add(Me.txtContactEmail)
        Me.layoutControlEDI.Controls.Add(Me.txtContactName)
        Me.layoutControlEDI.Controls.Add(Me.cboTestProd)
        Me.layoutControlEDI.Controls.Add(Me.cboCommMethod)
        Me.layoutControlEDI.Controls.Add(Me.txtCommunicationsAddress)
        Me.layoutControlEDI.Controls.Add(Me.txtUserName)
        Me.layoutControlEDI.Controls.Add(Me.txtPassword)
        Me.layoutControlEDI.Controls.Add(Me.cboKeyAlgorithm)
        Me.layoutControlEDI.Controls.Add(Me.txtUploadPath)
        Me.layoutControlEDI.Controls.Add(Me.txtCommunicationsPort)
        Me.layoutControlEDI.Controls.Add(Me.txtRename)
        Me.layoutControlEDI.Controls.Add(Me.txtCompress)
        Me.layoutControlEDI.Controls.Add(Me.txtEncryptionPassword)
        Me.layoutControlEDI.Controls.Add(Me.cmdTestConnect)
        Me.layoutControlEDI.Controls.Add(Me.cboSubmitterType)
        Me.layoutControlEDI.Controls.Add(Me.txtToken)
        Me.layoutControlEDI.Controls.Add(Me.txtServiceID)
        Me.layoutControlEDI.Controls.Add(Me.txtReceiverName)
        Me.layoutControlEDI.Controls.Add(Me.txtReceiverID)
        Me.layoutControlEDI.Controls.Add(Me.txtFilePath)
        Me.layoutControlEDI.Controls.Add(Me.cboFileOptions)
        Me.layoutControlEDI.Controls.Add(Me.txtKeyFile)
        Me.layoutControlEDI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutControlEDI.Location = New System.Drawing.Point(3, 3)
        Me.layoutControlEDI.Name = "layoutControlEDI"
        Me.layoutControlEDI.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1419, 332, 652, 400))
        Me.layoutControlEDI.Root = Me.lcgEDIConnections
        Me.layoutControlEDI.Size = New System.Drawing.Size(882, 928)
        Me.layoutControlEDI.TabIndex = 3
        Me.layoutControlEDI.Text = "LayoutControl1"
        '
        'lupFileType
        '
        Me.lupFileType.Location = New System.Drawing.Point(188, 112)
        Me.lupFileType.Name = "lupFileType"
        Me.lupFileType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupFileType.Properties.NullText = ""
        Me.lupFileType.Size = New System.Drawing.Size(670, 20)
        Me.lupFileType.StyleController = Me.layoutControlEDI
        Me.lupFileType.TabIndex = 2
        '
        'flxFTPDownloadPaths
        '
        Me.flxFTPDownloadPaths.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxFTPDownloadPaths.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDLOrder, Me.colDLPath1, Me.colDLPattern, Me.colDLDelete})
        Me.flxFTPDownloadPaths.Location = New System.Drawing.Point(36, 566)
        Me.flxFTPDownloadPaths.Name = "flxFTPDownloadPaths"
        Me.flxFTPDownloadPaths.RowHeadersWidth = 10
        Me.flxFTPDownloadPaths.Size = New System.Drawing.Size(810, 210)
        Me.flxFTPDownloadPaths.TabIndex = 24
        '
        'colDLOrder
        '
        Me.colDLOrder.HeaderText = "Order"
        Me.colDLOrder.Name = "colDLOrder"
        Me.colDLOrder.ReadOnly = True
        Me.colDLOrder.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDLOrder.Width = 40
        '
        'colDLPath1
        '
        Me.colDLPath1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDLPath1.HeaderText = "Download Path"
        Me.colDLPath1.Name = "colDLPath1"
        '
        'colDLPattern
        '
        Me.colDLPattern.HeaderText = "File Pattern"
        Me.colDLPattern.Name = "colDLPattern"
        '
        'colDLDelete
        '
        Me.colDLDelete.HeaderText = "Delete"
        Me.colDLDelete.Name = "colDLDelete"
        Me.colDLDelete.Width = 40
        '
        'txtSubmitterID
        '
        Me.txtSubmitterID.Location = New System.Drawing.Point(606, 180)
        Me.txtSubmitterID.Name = "txtSubmitterID"
        Me.txtSubmitterID.Size = New System.Drawing.Size(252, 20)
        Me.txtSubmitterID.StyleController = Me.layoutControlEDI
        Me.txtSubmitterID.TabIndex = 4
        '
        'txtConnectionName
        '
        Me.txtConnectionName.Location = New System.Drawing.Point(188, 44)
        Me.txtConnectionName.Name = "txtConnectionName"
        Me.txtConnectionName.Size = New System.Drawing.Size(670, 20)
        Me.txtConnectionName.StyleController = Me.layoutControlEDI
        Me.txtConnectionName.TabIndex = 0
        '
        'txtSubmitterLast
        '
        Me.txtSubmitterLast.Location = New System.Drawing.Point(188, 204)
        Me.txtSubmitterLast.Name = "txtSubmitterLast"
        Me.txtSubmitterLast.Size = New System.Drawing.Size(250, 20)
        Me.txtSubmitterLast.StyleController = Me.layoutControlEDI
        Me.txtSubmitterLast.TabIndex = 5
        '
        'txtSubmitterFIrst
        '
        Me.txtSubmitterFIrst.Location = New System.Drawing.Point(606, 204)
        Me.txtSubmitterFIrst.Name = "txtSubmitterFIrst"
        Me.txtSubmitterFIrst.Size = New System.Drawing.Size(252, 20)
        Me.txtSubmitterFIrst.StyleController = Me.layoutControlEDI
        Me.txtSubmitterFIrst.TabIndex = 6
        '
        'txtContactPhone
        '
        Me.txtContactPhone.Location = New System.Drawing.Point(188, 252)
        Me.txtContactPhone.Name = "txtContactPhone"
        Me.txtContactPhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtContactPhone.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtContactPhone.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtContactPhone.Properties.UseMaskAsDisplayFormat = True
        Me.txtContactPhone.Size = New System.Drawing.Size(250, 20)
        Me.txtContactPhone.StyleController = Me.layoutControlEDI
        Me.txtContactPhone.TabIndex = 9
        '
        'txtContactEmail
        '
        Me.txtContactEmail.Location = New System.Drawing.Point(606, 252)
        Me.txtContactEmail.Name = "txtContactEmail"
        Me.txtContactEmail.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtContactEmail.Size = New System.Drawing.Size(252, 20)
        Me.txtContactEmail.StyleController = Me.layoutControlEDI
        Me.txtContactEmail.TabIndex = 10
        '
        'txtContactName
        '
        Me.txtContactName.Location = New System.Drawing.Point(188, 228)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(250, 20)
        Me.txtContactName.StyleController = Me.layoutControlEDI
        Me.txtContactName.TabIndex = 7
        '
        'cboTestProd
        '
        Me.cboTestProd.Location = New System.Drawing.Point(606, 228)
        Me.cboTestProd.Name = "cboTestProd"
        Me.cboTestProd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTestProd.Properties.Items.AddRange(New Object() {"TEST", "PROD"})
        Me.cboTestProd.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTestProd.Size = New System.Drawing.Size(252, 20)
        Me.cboTestProd.StyleController = Me.layoutControlEDI
        Me.cboTestProd.TabIndex = 8
        '
        'cboCommMethod
        '
        Me.cboCommMethod.Location = New System.Drawing.Point(188, 388)
        Me.cboCommMethod.Name = "cboCommMethod"
        Me.cboCommMethod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCommMethod.Properties.Items.AddRange(New Object() {"SFTP", "FTPS", "FTP", "Web Page", "HTTPS"})
        Me.cboCommMethod.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCommMethod.Size = New System.Drawing.Size(250, 20)
        Me.cboCommMethod.StyleController = Me.layoutControlEDI
        Me.cboCommMethod.TabIndex = 13
        '
        'txtCommunicationsAddress
        '
        Me.txtCommunicationsAddress.Location = New System.Drawing.Point(188, 412)
        Me.txtCommunicationsAddress.Name = "txtCommunicationsAddress"
        Me.txtCommunicationsAddress.Size = New System.Drawing.Size(250, 20)
        Me.txtCommunicationsAddress.StyleController = Me.layoutControlEDI
        Me.txtCommunicationsAddress.TabIndex = 15
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(188, 436)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(250, 20)
        Me.txtUserName.StyleController = Me.layoutControlEDI
        Me.txtUserName.TabIndex = 17
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(606, 436)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(252, 20)
        Me.txtPassword.StyleController = Me.layoutControlEDI
        Me.txtPassword.TabIndex = 18
        '
        'cboKeyAlgorithm
        '
        Me.cboKeyAlgorithm.Location = New System.Drawing.Point(606, 388)
        Me.cboKeyAlgorithm.Name = "cboKeyAlgorithm"
        Me.cboKeyAlgorithm.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboKeyAlgorithm.Properties.Items.AddRange(New Object() {"Any (Default)", "DH Group 1 SHA", "DH Group 14 SHA", "DH Group Exchange SHA", "None", "Curve25519", "DiffieHellmanGroupExchangeSHA256", "DiffieHellmanOakleyGroupSHA256", "DiffieHellmanOakleyGroupSHA512", "ECDiffieHellmanNistP256", "ECDiffieHellmanNistP384", "ECDiffieHellmanNistP521"})
        Me.cboKeyAlgorithm.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboKeyAlgorithm.Size = New System.Drawing.Size(252, 20)
        Me.cboKeyAlgorithm.StyleController = Me.layoutControlEDI
        Me.cboKeyAlgorithm.TabIndex = 14
        '
        'txtUploadPath
        '
        Me.txtUploadPath.Location = New System.Drawing.Point(188, 460)
        Me.txtUploadPath.Name = "txtUploadPath"
        Me.txtUploadPath.Size = New System.Drawing.Size(484, 20)
        Me.txtUploadPath.StyleController = Me.layoutControlEDI
        Me.txtUploadPath.TabIndex = 19
        '
        'txtCommunicationsPort
        '
        Me.txtCommunicationsPort.Location = New System.Drawing.Point(606, 412)
        Me.txtCommunicationsPort.Name = "txtCommunicationsPort"
        Me.txtCommunicationsPort.Size = New System.Drawing.Size(252, 20)
        Me.txtCommunicationsPort.StyleController = Me.layoutControlEDI
        Me.txtCommunicationsPort.TabIndex = 16
        '
        'txtRename
        '
        Me.txtRename.Location = New System.Drawing.Point(606, 860)
        Me.txtRename.Name = "txtRename"
        Me.txtRename.Size = New System.Drawing.Size(252, 20)
        Me.txtRename.StyleController = Me.layoutControlEDI
        Me.txtRename.TabIndex = 27
        '
        'txtCompress
        '
        Me.txtCompress.Location = New System.Drawing.Point(188, 884)
        Me.txtCompress.Name = "txtCompress"
        Me.txtCompress.Size = New System.Drawing.Size(250, 20)
        Me.txtCompress.StyleController = Me.layoutControlEDI
        Me.txtCompress.TabIndex = 28
        '
        'txtEncryptionPassword
        '
        Me.txtEncryptionPassword.Location = New System.Drawing.Point(606, 884)
        Me.txtEncryptionPassword.Name = "txtEncryptionPassword"
        Me.txtEncryptionPassword.Size = New System.Drawing.Size(252, 20)
        Me.txtEncryptionPassword.StyleController = Me.layoutControlEDI
        Me.txtEncryptionPassword.TabIndex = 29
        '
        'cmdTestConnect
        '
        Me.cmdTestConnect.Location = New System.Drawing.Point(676, 460)
        Me.cmdTestConnect.Name = "cmdTestConnect"
        Me.cmdTestConnect.Size = New System.Drawing.Size(182, 22)
        Me.cmdTestConnect.StyleController = Me.layoutControlEDI
        Me.cmdTestConnect.TabIndex = 20
        Me.cmdTestConnect.Text = "Test/Select Path"
        '
        'cboSubmitterType
        '
        Me.cboSubmitterType.Location = New System.Drawing.Point(188, 180)
        Me.cboSubmitterType.Name = "cboSubmitterType"
        Me.cboSubmitterType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSubmitterType.Properties.Items.AddRange(New Object() {"Individual", "Group"})
        Me.cboSubmitterType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSubmitterType.Size = New System.Drawing.Size(250, 20)
        Me.cboSubmitterType.StyleController = Me.layoutControlEDI
        Me.cboSubmitterType.TabIndex = 3
        '
        'txtToken
        '
        Me.txtToken.Location = New System.Drawing.Point(188, 486)
        Me.txtToken.Name = "txtToken"
        Me.txtToken.Size = New System.Drawing.Size(250, 20)
        Me.txtToken.StyleController = Me.layoutControlEDI
        Me.txtToken.TabIndex = 21
        '
        'txtServiceID
        '
        Me.txtServiceID.Location = New System.Drawing.Point(606, 486)
        Me.txtServiceID.Name = "txtServiceID"
        Me.txtServiceID.Size = New System.Drawing.Size(252, 20)
        Me.txtServiceID.StyleController = Me.layoutControlEDI
        Me.txtServiceID.TabIndex = 22
        '
        'txtReceiverName
        '
        Me.txtReceiverName.Location = New System.Drawing.Point(188, 320)
        Me.txtReceiverName.Name = "txtReceiverName"
        Me.txtReceiverName.Size = New System.Drawing.Size(250, 20)
        Me.txtReceiverName.StyleController = Me.layoutControlEDI
        Me.txtReceiverName.TabIndex = 11
        '
        'txtReceiverID
        '
        Me.txtReceiverID.Location = New System.Drawing.Point(606, 320)
        Me.txtReceiverID.Name = "txtReceiverID"
        Me.txtReceiverID.Size = New System.Drawing.Size(252, 20)
        Me.txtReceiverID.StyleController = Me.layoutControlEDI
        Me.txtReceiverID.TabIndex = 12
        '
        'txtFilePath
        '
        Me.txtFilePath.EditValue = "C:\ProgramData\SELRABEX\PHX\ANSIFILES"
        Me.txtFilePath.Location = New System.Drawing.Point(188, 860)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath.Size = New System.Drawing.Size(250, 20)
        Me.txtFilePath.StyleController = Me.layoutControlEDI
        Me.txtFilePath.TabIndex = 26
        '
        'cboFileOptions
        '
        Me.cboFileOptions.Location = New System.Drawing.Point(188, 836)
        Me.cboFileOptions.Name = "cboFileOptions"
        Me.cboFileOptions.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFileOptions.Properties.Items.AddRange(New Object() {"Do Not Create Copy of ANSI File in Folder", "Create Copy of ANSI File In Folder", "Create ANSI File in Folder and Show File Upon Creation"})
        Me.cboFileOptions.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFileOptions.Size = New System.Drawing.Size(670, 20)
        Me.cboFileOptions.StyleController = Me.layoutControlEDI
        Me.cboFileOptions.TabIndex = 25
        '
        'txtKeyFile
        '
        Me.txtKeyFile.Location = New System.Drawing.Point(188, 510)
        Me.txtKeyFile.Name = "txtKeyFile"
        Me.txtKeyFile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtKeyFile.Size = New System.Drawing.Size(670, 20)
        Me.txtKeyFile.StyleController = Me.layoutControlEDI
        Me.txtKeyFile.TabIndex = 23
        '
        'lcgEDIConnections
        '
        Me.lcgEDIConnections.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgEDIConnections.GroupBordersVisible = False
        Me.lcgEDIConnections.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgSubmitterInformation, Me.lcgCommunication, Me.lcglNaming, Me.lcgReceiver, Me.lcgFileType, Me.lcgConnectionName})
        Me.lcgEDIConnections.Name = "Root"
        Me.lcgEDIConnections.Size = New System.Drawing.Size(882, 928)
        Me.lcgEDIConnections.TextVisible = False
        '
        'lcgSubmitterInformation
        '
        Me.lcgSubmitterInformation.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Copy From Default", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, False, Nothing, -1)})
        Me.lcgSubmitterInformation.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.lcgSubmitterInformation.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciContactEmail, Me.lciContactPhone, Me.lciContactName, Me.lciSubmitterLastName, Me.lciSubType, Me.lciSubmitterID, Me.lciSubmitterFirst, Me.lciTestProd})
        Me.lcgSubmitterInformation.Location = New System.Drawing.Point(0, 136)
        Me.lcgSubmitterInformation.Name = "lcgSubmitterInformation"
        Me.lcgSubmitterInformation.Size = New System.Drawing.Size(862, 140)
        Me.lcgSubmitterInformation.Text = "Submitter Information"
        '
        'lciContactEmail
        '
        Me.lciContactEmail.Control = Me.txtContactEmail
        Me.lciContactEmail.Location = New System.Drawing.Point(418, 72)
        Me.lciContactEmail.Name = "lciContactEmail"
        Me.lciContactEmail.Size = New System.Drawing.Size(420, 24)
        Me.lciContactEmail.Text = "Contact Email"
        Me.lciContactEmail.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciContactPhone
        '
        Me.lciContactPhone.Control = Me.txtContactPhone
        Me.lciContactPhone.Location = New System.Drawing.Point(0, 72)
        Me.lciContactPhone.Name = "lciContactPhone"
        Me.lciContactPhone.Size = New System.Drawing.Size(418, 24)
        Me.lciContactPhone.Text = "Contact Telephone"
        Me.lciContactPhone.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciContactName
        '
        Me.lciContactName.Control = Me.txtContactName
        Me.lciContactName.Location = New System.Drawing.Point(0, 48)
        Me.lciContactName.Name = "lciContactName"
        Me.lciContactName.Size = New System.Drawing.Size(418, 24)
        Me.lciContactName.Text = "Contact Name"
        Me.lciContactName.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciSubmitterLastName
        '
        Me.lciSubmitterLastName.Control = Me.txtSubmitterLast
        Me.lciSubmitterLastName.Location = New System.Drawing.Point(0, 24)
        Me.lciSubmitterLastName.Name = "lciSubmitterLastName"
        Me.lciSubmitterLastName.Size = New System.Drawing.Size(418, 24)
        Me.lciSubmitterLastName.Text = "Submitter Last or Company Name"
        Me.lciSubmitterLastName.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciSubType
        '
        Me.lciSubType.Control = Me.cboSubmitterType
        Me.lciSubType.Location = New System.Drawing.Point(0, 0)
        Me.lciSubType.Name = "lciSubType"
        Me.lciSubType.Size = New System.Drawing.Size(418, 24)
        Me.lciSubType.Text = "Submitter Type"
        Me.lciSubType.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciSubmitterID
        '
        Me.lciSubmitterID.Control = Me.txtSubmitterID
        Me.lciSubmitterID.Location = New System.Drawing.Point(418, 0)
        Me.lciSubmitterID.Name = "lciSubmitterID"
        Me.lciSubmitterID.Size = New System.Drawing.Size(420, 24)
        Me.lciSubmitterID.Text = "Submitter ID"
        Me.lciSubmitterID.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciSubmitterFirst
        '
        Me.lciSubmitterFirst.Control = Me.txtSubmitterFIrst
        Me.lciSubmitterFirst.Location = New System.Drawing.Point(418, 24)
        Me.lciSubmitterFirst.Name = "lciSubmitterFirst"
        Me.lciSubmitterFirst.Size = New System.Drawing.Size(420, 24)
        Me.lciSubmitterFirst.Text = "Submitter First Name"
        Me.lciSubmitterFirst.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciTestProd
        '
        Me.lciTestProd.Control = Me.cboTestProd
        Me.lciTestProd.Location = New System.Drawing.Point(418, 48)
        Me.lciTestProd.Name = "lciTestProd"
        Me.lciTestProd.Size = New System.Drawing.Size(420, 24)
        Me.lciTestProd.Text = "Test/Prod"
        Me.lciTestProd.TextSize = New System.Drawing.Size(160, 13)
        '
        'lcgCommunication
        '
        Me.lcgCommunication.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Copy From Default", True, GroupBoxButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, False, Nothing, -1)})
        Me.lcgCommunication.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.lcgCommunication.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCommMethod, Me.lciUploadPath, Me.lciAddress, Me.lciUserName, Me.lciPort, Me.lciTestPath, Me.lciPassword, Me.lciKeyAlgorithm, Me.lciToken, Me.lcgFTPDownloads, Me.lciKeyFile, Me.lciServiceID})
        Me.lcgCommunication.Location = New System.Drawing.Point(0, 344)
        Me.lcgCommunication.Name = "lcgCommunication"
        Me.lcgCommunication.Size = New System.Drawing.Size(862, 448)
        Me.lcgCommunication.Text = "Communication"
        '
        'lciCommMethod
        '
        Me.lciCommMethod.Control = Me.cboCommMethod
        Me.lciCommMethod.Location = New System.Drawing.Point(0, 0)
        Me.lciCommMethod.Name = "lciCommMethod"
        Me.lciCommMethod.Size = New System.Drawing.Size(418, 24)
        Me.lciCommMethod.Text = "Communication Method"
        Me.lciCommMethod.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciUploadPath
        '
        Me.lciUploadPath.Control = Me.txtUploadPath
        Me.lciUploadPath.Location = New System.Drawing.Point(0, 72)
        Me.lciUploadPath.Name = "lciUploadPath"
        Me.lciUploadPath.Size = New System.Drawing.Size(652, 26)
        Me.lciUploadPath.Text = "Upload Path"
        Me.lciUploadPath.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciAddress
        '
        Me.lciAddress.Control = Me.txtCommunicationsAddress
        Me.lciAddress.Location = New System.Drawing.Point(0, 24)
        Me.lciAddress.Name = "lciAddress"
        Me.lciAddress.Size = New System.Drawing.Size(418, 24)
        Me.lciAddress.Text = "Address"
        Me.lciAddress.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciUserName
        '
        Me.lciUserName.Control = Me.txtUserName
        Me.lciUserName.Location = New System.Drawing.Point(0, 48)
        Me.lciUserName.Name = "lciUserName"
        Me.lciUserName.Size = New System.Drawing.Size(418, 24)
        Me.lciUserName.Text = "User Name"
        Me.lciUserName.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciPort
        '
        Me.lciPort.Control = Me.txtCommunicationsPort
        Me.lciPort.Location = New System.Drawing.Point(418, 24)
        Me.lciPort.Name = "lciPort"
        Me.lciPort.Size = New System.Drawing.Size(420, 24)
        Me.lciPort.Text = "Port"
        Me.lciPort.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciTestPath
        '
        Me.lciTestPath.Control = Me.cmdTestConnect
        Me.lciTestPath.Location = New System.Drawing.Point(652, 72)
        Me.lciTestPath.Name = "lciTestPath"
        Me.lciTestPath.Size = New System.Drawing.Size(186, 26)
        Me.lciTestPath.TextVisible = False
        '
        'lciPassword
        '
        Me.lciPassword.Control = Me.txtPassword
        Me.lciPassword.Location = New System.Drawing.Point(418, 48)
        Me.lciPassword.Name = "lciPassword"
        Me.lciPassword.Size = New System.Drawing.Size(420, 24)
        Me.lciPassword.Text = "Password"
        Me.lciPassword.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciKeyAlgorithm
        '
        Me.lciKeyAlgorithm.Control = Me.cboKeyAlgorithm
        Me.lciKeyAlgorithm.Location = New System.Drawing.Point(418, 0)
        Me.lciKeyAlgorithm.Name = "lciKeyAlgorithm"
        Me.lciKeyAlgorithm.Size = New System.Drawing.Size(420, 24)
        Me.lciKeyAlgorithm.Text = "Key Algorithm"
        Me.lciKeyAlgorithm.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciToken
        '
        Me.lciToken.Control = Me.txtToken
        Me.lciToken.Location = New System.Drawing.Point(0, 98)
        Me.lciToken.Name = "lciToken"
        Me.lciToken.Size = New System.Drawing.Size(418, 24)
        Me.lciToken.Text = "Token"
        Me.lciToken.TextSize = New System.Drawing.Size(160, 13)
        '
        'lcgFTPDownloads
        '
        Me.lcgFTPDownloads.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Copy From Default", True, GroupBoxButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, False, Nothing, -1)})
        Me.lcgFTPDownloads.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.lcgFTPDownloads.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFTPDownloadPaths1})
        Me.lcgFTPDownloads.Location = New System.Drawing.Point(0, 146)
        Me.lcgFTPDownloads.Name = "lcgFTPDownloads"
        Me.lcgFTPDownloads.Size = New System.Drawing.Size(838, 258)
        Me.lcgFTPDownloads.Text = "Download Paths"
        '
        'lciFTPDownloadPaths1
        '
        Me.lciFTPDownloadPaths1.Control = Me.flxFTPDownloadPaths
        Me.lciFTPDownloadPaths1.Location = New System.Drawing.Point(0, 0)
        Me.lciFTPDownloadPaths1.MinSize = New System.Drawing.Size(104, 150)
        Me.lciFTPDownloadPaths1.Name = "lciFTPDownloadPaths1"
        Me.lciFTPDownloadPaths1.Size = New System.Drawing.Size(814, 214)
        Me.lciFTPDownloadPaths1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciFTPDownloadPaths1.TextVisible = False
        '
        'lciKeyFile
        '
        Me.lciKeyFile.Control = Me.txtKeyFile
        Me.lciKeyFile.Location = New System.Drawing.Point(0, 122)
        Me.lciKeyFile.Name = "lciKeyFile"
        Me.lciKeyFile.Size = New System.Drawing.Size(838, 24)
        Me.lciKeyFile.Text = "Key File"
        Me.lciKeyFile.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciServiceID
        '
        Me.lciServiceID.Control = Me.txtServiceID
        Me.lciServiceID.Location = New System.Drawing.Point(418, 98)
        Me.lciServiceID.Name = "lciServiceID"
        Me.lciServiceID.Size = New System.Drawing.Size(420, 24)
        Me.lciServiceID.Text = "Service ID"
        Me.lciServiceID.TextSize = New System.Drawing.Size(160, 13)
        '
        'lcglNaming
        '
        Me.lcglNaming.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Copy From Default", True, GroupBoxButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, False, Nothing, -1)})
        Me.lcglNaming.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.lcglNaming.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciEncryptionPassword, Me.lciRename, Me.lciFileOptions1, Me.lciCompressFiles, Me.lciFileFolder1})
        Me.lcglNaming.Location = New System.Drawing.Point(0, 792)
        Me.lcglNaming.Name = "lcglNaming"
        Me.lcglNaming.Size = New System.Drawing.Size(862, 116)
        Me.lcglNaming.Text = "ANSI File Naming and Encryption Conventions"
        '
        'lciEncryptionPassword
        '
        Me.lciEncryptionPassword.Control = Me.txtEncryptionPassword
        Me.lciEncryptionPassword.Location = New System.Drawing.Point(418, 48)
        Me.lciEncryptionPassword.Name = "lciEncryptionPassword"
        Me.lciEncryptionPassword.Size = New System.Drawing.Size(420, 24)
        Me.lciEncryptionPassword.Text = "Encryption Password"
        Me.lciEncryptionPassword.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciRename
        '
        Me.lciRename.Control = Me.txtRename
        Me.lciRename.Location = New System.Drawing.Point(418, 24)
        Me.lciRename.Name = "lciRename"
        Me.lciRename.Size = New System.Drawing.Size(420, 24)
        Me.lciRename.Text = "Rename ANSI Files"
        Me.lciRename.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciFileOptions1
        '
        Me.lciFileOptions1.Control = Me.cboFileOptions
        Me.lciFileOptions1.Location = New System.Drawing.Point(0, 0)
        Me.lciFileOptions1.Name = "lciFileOptions1"
        Me.lciFileOptions1.Size = New System.Drawing.Size(838, 24)
        Me.lciFileOptions1.Text = "File Copy Options"
        Me.lciFileOptions1.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciCompressFiles
        '
        Me.lciCompressFiles.Control = Me.txtCompress
        Me.lciCompressFiles.Location = New System.Drawing.Point(0, 48)
        Me.lciCompressFiles.Name = "lciCompressFiles"
        Me.lciCompressFiles.Size = New System.Drawing.Size(418, 24)
        Me.lciCompressFiles.Text = "Compress ANSI Files"
        Me.lciCompressFiles.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciFileFolder1
        '
        Me.lciFileFolder1.Control = Me.txtFilePath
        Me.lciFileFolder1.Location = New System.Drawing.Point(0, 24)
        Me.lciFileFolder1.Name = "lciFileFolder1"
        Me.lciFileFolder1.Size = New System.Drawing.Size(418, 24)
        Me.lciFileFolder1.Text = "File Copy Folder: "
        Me.lciFileFolder1.TextSize = New System.Drawing.Size(160, 13)
        '
        'lcgReceiver
        '
        Me.lcgReceiver.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Copy From Default", True, GroupBoxButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, False, Nothing, -1)})
        Me.lcgReceiver.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.lcgReceiver.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciReceiverName, Me.lciReceiverID})
        Me.lcgReceiver.Location = New System.Drawing.Point(0, 276)
        Me.lcgReceiver.Name = "lcgReceiver"
        Me.lcgReceiver.Size = New System.Drawing.Size(862, 68)
        Me.lcgReceiver.Text = "Receiver Information"
        '
        'lciReceiverName
        '
        Me.lciReceiverName.Control = Me.txtReceiverName
        Me.lciReceiverName.Location = New System.Drawing.Point(0, 0)
        Me.lciReceiverName.Name = "lciReceiverName"
        Me.lciReceiverName.Size = New System.Drawing.Size(418, 24)
        Me.lciReceiverName.Text = "Receiver Name"
        Me.lciReceiverName.TextSize = New System.Drawing.Size(160, 13)
        '
        'lciReceiverID
        '
        Me.lciReceiverID.Control = Me.txtReceiverID
        Me.lciReceiverID.Location = New System.Drawing.Point(418, 0)
        Me.lciReceiverID.Name = "lciReceiverID"
        Me.lciReceiverID.Size = New System.Drawing.Size(420, 24)
        Me.lciReceiverID.Text = "Receiver ID"
        Me.lciReceiverID.TextSize = New System.Drawing.Size(160, 13)
        '
        'lcgFileType
        '
        Me.lcgFileType.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFileType})
        Me.lcgFileType.Location = New System.Drawing.Point(0, 68)
        Me.lcgFileType.Name = "lcgFileType"
        Me.lcgFileType.Size = New System.Drawing.Size(862, 68)
        Me.lcgFileType.Text = "File Type"
        '
        'lciFileType
        '
        Me.lciFileType.Control = Me.lupFileType
        Me.lciFileType.Location = New System.Drawing.Point(0, 0)
        Me.lciFileType.Name = "lciFileType"
        Me.lciFileType.Size = New System.Drawing.Size(838, 24)
        Me.lciFileType.Text = "File Type"
        Me.lciFileType.TextSize = New System.Drawing.Size(160, 13)
        '
        'lcgConnectionName
        '
        Me.lcgConnectionName.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciConnectionName})
        Me.lcgConnectionName.Location = New System.Drawing.Point(0, 0)
        Me.lcgConnectionName.Name = "lcgConnectionName"
        Me.lcgConnectionName.Size = New System.Drawing.Size(862, 68)
        Me.lcgConnectionName.Text = "Connection Name"
        '
        'lciConnectionName
        '
        Me.lciConnectionName.Control = Me.txtConnectionName
        Me.lciConnectionName.Location = New System.Drawing.Point(0, 0)
        Me.lciConnectionName.Name = "lciConnectionName"
        Me.lciConnectionName.Size = New System.Drawing.Size(838, 24)
        Me.lciConnectionName.Text = "Connection Name"
        Me.lciConnectionName.TextSize = New System.Drawing.Size(160, 13)
        '
        'flxInsuranceCompanies
        '
        Me.flxInsuranceCompanies.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxInsuranceCompanies.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colInsUID, Me.colINSQCode, Me.colInsName, Me.colInsClaimChanged, Me.colInsClmQCode, Me.colInsClaimPayerID, Me.colInsEligChanged, Me.colInsEligQCode, Me.colInsEligPayerID, Me.colInsRTChanged, Me.colInsRTQCode, Me.colInsRTPayerID})
        Me.flxInsuranceCompanies.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxInsuranceCompanies.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.flxInsuranceCompanies.Location = New System.Drawing.Point(24, 44)
        Me.flxInsuranceCompanies.Name = "flxInsuranceCompanies"
        Me.flxInsuranceCompanies.RowHeadersVisible = False
        Me.flxInsuranceCompanies.Size = New System.Drawing.Size(840, 840)
        Me.flxInsuranceCompanies.TabIndex = 0
        '
        'colInsUID
        '
        Me.colInsUID.HeaderText = "UID"
        Me.colInsUID.Name = "colInsUID"
        Me.colInsUID.Visible = False
        '
        'colINSQCode
        '
        Me.colINSQCode.HeaderText = "QCode"
        Me.colINSQCode.Name = "colINSQCode"
        Me.colINSQCode.ReadOnly = True
        '
        'colInsName
        '
        Me.colInsName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colInsName.HeaderText = "Insurance Name"
        Me.colInsName.Name = "colInsName"
        '
        'colInsClaimChanged
        '
        Me.colInsClaimChanged.HeaderText = "Claim Changed"
        Me.colInsClaimChanged.Name = "colInsClaimChanged"
        Me.colInsClaimChanged.Visible = False
        '
        'colInsClmQCode
        '
        Me.colInsClmQCode.HeaderText = "Claim EDI Connection"
        Me.colInsClmQCode.Name = "colInsClmQCode"
        '
        'colInsClaimPayerID
        '
        Me.colInsClaimPayerID.HeaderText = "Claim Payer ID"
        Me.colInsClaimPayerID.Name = "colInsClaimPayerID"
        Me.colInsClaimPayerID.Width = 75
        '
        'colInsEligChanged
        '
        Me.colInsEligChanged.HeaderText = "Elig Changed"
        Me.colInsEligChanged.Name = "colInsEligChanged"
        Me.colInsEligChanged.Visible = False
        '
        'colInsEligQCode
        '
        Me.colInsEligQCode.HeaderText = "Elig EDI Connection"
        Me.colInsEligQCode.Name = "colInsEligQCode"
        '
        'colInsEligPayerID
        '
        Me.colInsEligPayerID.HeaderText = "Elig Payer ID"
        Me.colInsEligPayerID.Name = "colInsEligPayerID"
        Me.colInsEligPayerID.Width = 75
        '
        'colInsRTChanged
        '
        Me.colInsRTChanged.HeaderText = "RT Changed"
        Me.colInsRTChanged.Name = "colInsRTChanged"
        Me.colInsRTChanged.Visible = False
        '
        'colInsRTQCode
        '
        Me.colInsRTQCode.HeaderText = "Real Time EDI Connection"
        Me.colInsRTQCode.Name = "colInsRTQCode"
        '
        'colInsRTPayerID
        '
        Me.colInsRTPayerID.HeaderText = "Realtime Payer ID"
        Me.colInsRTPayerID.Name = "colInsRTPayerID"
        '
        'cboBulkInsuranceUpdate
        '
        Me.cboBulkInsuranceUpdate.Location = New System.Drawing.Point(136, 888)
        Me.cboBulkInsuranceUpdate.Name = "cboBulkInsuranceUpdate"
        Me.cboBulkInsuranceUpdate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBulkInsuranceUpdate.Properties.Items.AddRange(New Object() {"Clear Claim Connections from the Insurance Table", "Update Insurances to use this as their Claim Connection", "Clear Batch Eligibility Connections", "Update Insurances to use this for Batch Eligibility", "Clear Real Time Eligibility Connections", "Update Insurances to use this for Real Time Eligibility"})
        Me.cboBulkInsuranceUpdate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboBulkInsuranceUpdate.Size = New System.Drawing.Size(600, 20)
        Me.cboBulkInsuranceUpdate.StyleController = Me.LayoutInsuranceUpdate
        Me.cboBulkInsuranceUpdate.TabIndex = 2
        '
        'LayoutInsuranceUpdate
        '
        Me.LayoutInsuranceUpdate.Controls.Add(Me.flxInsuranceCompanies)
        Me.LayoutInsuranceUpdate.Controls.Add(Me.cboBulkInsuranceUpdate)
        Me.LayoutInsuranceUpdate.Controls.Add(Me.cmdBulkUpdateInsurance)
        Me.LayoutInsuranceUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutInsuranceUpdate.Location = New System.Drawing.Point(0, 0)
        Me.LayoutInsuranceUpdate.Name = "LayoutInsuranceUpdate"
        Me.LayoutInsuranceUpdate.Root = Me.Root
        Me.LayoutInsuranceUpdate.Size = New System.Drawing.Size(888, 934)
        Me.LayoutInsuranceUpdate.TabIndex = 0
        Me.LayoutInsuranceUpdate.Text = "LayoutControl1"
        '
        'cmdBulkUpdateInsurance
        '
        Me.cmdBulkUpdateInsurance.Location = New System.Drawing.Point(740, 888)
        Me.cmdBulkUpdateInsurance.Name = "cmdBulkUpdateInsurance"
        Me.cmdBulkUpdateInsurance.Size = New System.Drawing.Size(124, 22)
        Me.cmdBulkUpdateInsurance.StyleController = Me.LayoutInsuranceUpdate
        Me.cmdBulkUpdateInsurance.TabIndex = 3
        Me.cmdBulkUpdateInsurance.Text = "Update Insurance"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgInsuranceCompanies})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(888, 934)
        Me.Root.TextVisible = False
        '
        'lcgInsuranceCompanies
        '
        Me.lcgInsuranceCompanies.CustomizationFormText = "Insurance Companies"
        Me.lcgInsuranceCompanies.ExpandOnDoubleClick = True
        Me.lcgInsuranceCompanies.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.lcgInsuranceCompanies.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciInsuranceCompanies, Me.lciInsuranceBulkActions, Me.lciActionButton})
        Me.lcgInsuranceCompanies.Location = New System.Drawing.Point(0, 0)
        Me.lcgInsuranceCompanies.Name = "lcgInsuranceCompanies"
        Me.lcgInsuranceCompanies.OptionsItemText.TextToControlDistance = 3
        Me.lcgInsuranceCompanies.Size = New System.Drawing.Size(868, 914)
        Me.lcgInsuranceCompanies.Text = "Insurance Company Update Tool"
        '
        'lciInsuranceCompanies
        '
        Me.lciInsuranceCompanies.Control = Me.flxInsuranceCompanies
        Me.lciInsuranceCompanies.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciInsuranceCompanies.CustomizationFormText = "lciInsuranceCompanies"
        Me.lciInsuranceCompanies.Location = New System.Drawing.Point(0, 0)
        Me.lciInsuranceCompanies.MinSize = New System.Drawing.Size(268, 250)
        Me.lciInsuranceCompanies.Name = "lciInsuranceCompanies"
        Me.lciInsuranceCompanies.Size = New System.Drawing.Size(844, 844)
        Me.lciInsuranceCompanies.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciInsuranceCompanies.TextVisible = False
        '
        'lciInsuranceBulkActions
        '
        Me.lciInsuranceBulkActions.Control = Me.cboBulkInsuranceUpdate
        Me.lciInsuranceBulkActions.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciInsuranceBulkActions.CustomizationFormText = "Bulk Insurance Update"
        Me.lciInsuranceBulkActions.Location = New System.Drawing.Point(0, 844)
        Me.lciInsuranceBulkActions.Name = "lciInsuranceBulkActions"
        Me.lciInsuranceBulkActions.Size = New System.Drawing.Size(716, 26)
        Me.lciInsuranceBulkActions.Text = "Bulk Insurance Update"
        Me.lciInsuranceBulkActions.TextSize = New System.Drawing.Size(108, 13)
        '
        'lciActionButton
        '
        Me.lciActionButton.Control = Me.cmdBulkUpdateInsurance
        Me.lciActionButton.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciActionButton.CustomizationFormText = "lciActionButton"
        Me.lciActionButton.Location = New System.Drawing.Point(716, 844)
        Me.lciActionButton.Name = "lciActionButton"
        Me.lciActionButton.Size = New System.Drawing.Size(128, 26)
        Me.lciActionButton.TextVisible = False
        '
        'gridPayerIDs
        '
        Me.gridPayerIDs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPayerIDs.Location = New System.Drawing.Point(0, 25)
        Me.gridPayerIDs.MainView = Me.viewPayerIDs
        Me.gridPayerIDs.Name = "gridPayerIDs"
        Me.gridPayerIDs.Size = New System.Drawing.Size(888, 909)
        Me.gridPayerIDs.TabIndex = 3
        Me.gridPayerIDs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewPayerIDs})
        '
        'viewPayerIDs
        '
        Me.viewPayerIDs.GridControl = Me.gridPayerIDs
        Me.viewPayerIDs.Name = "viewPayerIDs"
        '
        'cdlImportPayerIDs
        '
        Me.cdlImportPayerIDs.DefaultExt = "*.csv"
        Me.cdlImportPayerIDs.Filter = "*.csv|*.csv|*.txt|*.txt|*.*|*.*"
        Me.cdlImportPayerIDs.FilterIndex = 0
        Me.cdlImportPayerIDs.ShowHelp = True
        Me.cdlImportPayerIDs.Title = "Please select a csv file to import"
        '
        'tabsEDIConnections
        '
        Me.tabsEDIConnections.Controls.Add(Me.tabGeneral)
        Me.tabsEDIConnections.Controls.Add(Me.tabCompanionGuide)
        Me.tabsEDIConnections.Controls.Add(Me.tabPayerIDs)
        Me.tabsEDIConnections.Controls.Add(Me.tabUpDateInsurance)
        Me.tabsEDIConnections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabsEDIConnections.Location = New System.Drawing.Point(0, 25)
        Me.tabsEDIConnections.Name = "tabsEDIConnections"
        Me.tabsEDIConnections.SelectedIndex = 0
        Me.tabsEDIConnections.Size = New System.Drawing.Size(896, 960)
        Me.tabsEDIConnections.TabIndex = 4
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.layoutControlEDI)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(888, 934)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'tabCompanionGuide
        '
        Me.tabCompanionGuide.Controls.Add(Me.flxCompanionGuideP)
        Me.tabCompanionGuide.Controls.Add(Me.tbrCompanionGuideP)
        Me.tabCompanionGuide.Location = New System.Drawing.Point(4, 22)
        Me.tabCompanionGuide.Name = "tabCompanionGuide"
        Me.tabCompanionGuide.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCompanionGuide.Size = New System.Drawing.Size(888, 934)
        Me.tabCompanionGuide.TabIndex = 1
        Me.tabCompanionGuide.Text = "Companion Guide"
        Me.tabCompanionGuide.UseVisualStyleBackColor = True
        '
        'flxCompanionGuideP
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxCompanionGuideP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.flxCompanionGuideP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxCompanionGuideP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUID, Me.colSegmentIndex, Me.colLoop, Me.colElement, Me.colType, Me.colFormat})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxCompanionGuideP.DefaultCellStyle = DataGridViewCellStyle2
        Me.flxCompanionGuideP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxCompanionGuideP.Location = New System.Drawing.Point(3, 28)
        Me.flxCompanionGuideP.Name = "flxCompanionGuideP"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxCompanionGuideP.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.flxCompanionGuideP.RowHeadersWidth = 10
        Me.flxCompanionGuideP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxCompanionGuideP.Size = New System.Drawing.Size(882, 903)
        Me.flxCompanionGuideP.TabIndex = 6
        '
        'colUID
        '
        Me.colUID.HeaderText = "UID"
        Me.colUID.Name = "colUID"
        Me.colUID.Visible = False
        '
        'colSegmentIndex
        '
        Me.colSegmentIndex.HeaderText = "Segment #"
        Me.colSegmentIndex.Name = "colSegmentIndex"
        Me.colSegmentIndex.Width = 90
        '
        'colLoop
        '
        Me.colLoop.HeaderText = "Loop"
        Me.colLoop.Name = "colLoop"
        Me.colLoop.Width = 80
        '
        'colElement
        '
        Me.colElement.HeaderText = "Element ID"
        Me.colElement.Name = "colElement"
        '
        'colType
        '
        Me.colType.HeaderText = "Type"
        Me.colType.Name = "colType"
        Me.colType.Width = 80
        '
        'colFormat
        '
        Me.colFormat.HeaderText = "Format"
        Me.colFormat.Name = "colFormat"
        Me.colFormat.Width = 80
        '
        'tbrCompanionGuideP
        '
        Me.tbrCompanionGuideP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddMatrix, Me.cmdEditMatrix, Me.cmdDeleteMatrix, Me.cboCompanionGuideType, Me.lblCompanionGuideFor})
        Me.tbrCompanionGuideP.Location = New System.Drawing.Point(3, 3)
        Me.tbrCompanionGuideP.Name = "tbrCompanionGuideP"
        Me.tbrCompanionGuideP.Size = New System.Drawing.Size(882, 25)
        Me.tbrCompanionGuideP.TabIndex = 5
        '
        'cmdAddMatrix
        '
        Me.cmdAddMatrix.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddMatrix.Image = My.Resources.Resources.add
        Me.cmdAddMatrix.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddMatrix.Name = "cmdAddMatrix"
        Me.cmdAddMatrix.Size = New System.Drawing.Size(23, 22)
        Me.cmdAddMatrix.ToolTipText = "Add Companion Guide Entry"
        '
        'cmdEditMatrix
        '
        Me.cmdEditMatrix.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdEditMatrix.Image = My.Resources.Resources.edit_32x32
        Me.cmdEditMatrix.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEditMatrix.Name = "cmdEditMatrix"
        Me.cmdEditMatrix.Size = New System.Drawing.Size(23, 22)
        Me.cmdEditMatrix.ToolTipText = "Edit Companion Guide Entry"
        '
        'cmdDeleteMatrix
        '
        Me.cmdDeleteMatrix.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDeleteMatrix.Image = My.Resources.Resources.delete
        Me.cmdDeleteMatrix.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteMatrix.Name = "cmdDeleteMatrix"
        Me.cmdDeleteMatrix.Size = New System.Drawing.Size(23, 22)
        Me.cmdDeleteMatrix.ToolTipText = "Delete Companion Guide Entry"
        '
        'cboCompanionGuideType
        '
        Me.cboCompanionGuideType.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cboCompanionGuideType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompanionGuideType.Items.AddRange(New Object() {"Professional Claims", "Institutional Claims", "Eligibility"})
        Me.cboCompanionGuideType.Name = "cboCompanionGuideType"
        Me.cboCompanionGuideType.Size = New System.Drawing.Size(125, 25)
        '
        'lblCompanionGuideFor
        '
        Me.lblCompanionGuideFor.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblCompanionGuideFor.Name = "lblCompanionGuideFor"
        Me.lblCompanionGuideFor.Size = New System.Drawing.Size(124, 22)
        Me.lblCompanionGuideFor.Text = "Companion Guide For"
        '
        'tabPayerIDs
        '
        Me.tabPayerIDs.Controls.Add(Me.gridPayerIDs)
        Me.tabPayerIDs.Controls.Add(Me.tbrPayerIDTop)
        Me.tabPayerIDs.Location = New System.Drawing.Point(4, 22)
        Me.tabPayerIDs.Name = "tabPayerIDs"
        Me.tabPayerIDs.Size = New System.Drawing.Size(888, 934)
        Me.tabPayerIDs.TabIndex = 2
        Me.tabPayerIDs.Text = "Payer IDs"
        Me.tabPayerIDs.UseVisualStyleBackColor = True
        '
        'tbrPayerIDTop
        '
        Me.tbrPayerIDTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cboPayerIDSource, Me.cmdImport, Me.sepImportPayerIDs, Me.prgBarImport})
        Me.tbrPayerIDTop.Location = New System.Drawing.Point(0, 0)
        Me.tbrPayerIDTop.Name = "tbrPayerIDTop"
        Me.tbrPayerIDTop.Size = New System.Drawing.Size(888, 25)
        Me.tbrPayerIDTop.TabIndex = 4
        Me.tbrPayerIDTop.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(111, 22)
        Me.ToolStripLabel1.Text = "Show Payer IDs for: "
        '
        'cboPayerIDSource
        '
        Me.cboPayerIDSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayerIDSource.Name = "cboPayerIDSource"
        Me.cboPayerIDSource.Size = New System.Drawing.Size(121, 25)
        '
        'cmdImport
        '
        Me.cmdImport.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdImport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(98, 22)
        Me.cmdImport.Text = "Import Payer IDs"
        '
        'sepImportPayerIDs
        '
        Me.sepImportPayerIDs.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.sepImportPayerIDs.Name = "sepImportPayerIDs"
        Me.sepImportPayerIDs.Size = New System.Drawing.Size(6, 25)
        '
        'prgBarImport
        '
        Me.prgBarImport.Name = "prgBarImport"
        Me.prgBarImport.Size = New System.Drawing.Size(400, 22)
        Me.prgBarImport.Visible = False
        '
        'tabUpDateInsurance
        '
        Me.tabUpDateInsurance.Controls.Add(Me.LayoutInsuranceUpdate)
        Me.tabUpDateInsurance.Location = New System.Drawing.Point(4, 22)
        Me.tabUpDateInsurance.Name = "tabUpDateInsurance"
        Me.tabUpDateInsurance.Size = New System.Drawing.Size(888, 934)
        Me.tabUpDateInsurance.TabIndex = 3
        Me.tabUpDateInsurance.Text = "Insurance Update Tool"
        Me.tabUpDateInsurance.UseVisualStyleBackColor = True
        '
        'ckCreateFile11
        '
        Me.ckCreateFile11.Location = New System.Drawing.Point(36, 500)
        Me.ckCreateFile11.Name = "ckCreateFile11"
        Me.ckCreateFile11.Properties.Caption = "Create File In Folder: "
        Me.ckCreateFile11.Size = New System.Drawing.Size(162, 20)
        Me.ckCreateFile11.TabIndex = 33
        '
        'FolderBrowser
        '
        Me.FolderBrowser.DialogStyle = DevExpress.Utils.CommonDialogs.FolderBrowserDialogStyle.Wide
        Me.FolderBrowser.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowser.SelectedPath = "C:\ProgramData\SELRABEX\PHX\ANSIFILES"
        Me.FolderBrowser.Title = "Select a Folder to Place ANSI Files"
        '
        'dlgOpenKeyFile
        '
        Me.dlgOpenKeyFile.Title = "Select a Key File"
        '
        'frmEDIConnection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 985)
        Me.Controls.Add(Me.tabsEDIConnections)
        Me.Controls.Add(Me.tbrPatients)
        Me.Name = "frmEDIConnection"
        Me.Text = "EDI Connections"
        Me.tbrPatients.ResumeLayout(False)
        Me.tbrPatients.PerformLayout()
        CType(Me.layoutControlEDI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layoutControlEDI.ResumeLayout(False)
        CType(Me.lupFileType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxFTPDownloadPaths, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubmitterID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConnectionName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubmitterLast.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubmitterFIrst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTestProd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCommMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommunicationsAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboKeyAlgorithm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUploadPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommunicationsPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRename.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEncryptionPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSubmitterType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToken.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServiceID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceiverName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceiverID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFileOptions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKeyFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgEDIConnections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSubmitterInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSubmitterLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSubType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSubmitterID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSubmitterFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTestProd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCommunication, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCommMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUploadPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTestPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciKeyAlgorithm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciToken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFTPDownloads, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPDownloadPaths1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciKeyFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciServiceID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcglNaming, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEncryptionPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFileOptions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCompressFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFileFolder1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgReceiver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReceiverName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReceiverID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFileType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFileType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgConnectionName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConnectionName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxInsuranceCompanies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBulkInsuranceUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutInsuranceUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutInsuranceUpdate.ResumeLayout(False)
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgInsuranceCompanies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsuranceCompanies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsuranceBulkActions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciActionButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPayerIDs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewPayerIDs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabsEDIConnections.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabCompanionGuide.ResumeLayout(False)
        Me.tabCompanionGuide.PerformLayout()
        CType(Me.flxCompanionGuideP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrCompanionGuideP.ResumeLayout(False)
        Me.tbrCompanionGuideP.PerformLayout()
        Me.tabPayerIDs.ResumeLayout(False)
        Me.tabPayerIDs.PerformLayout()
        Me.tbrPayerIDTop.ResumeLayout(False)
        Me.tbrPayerIDTop.PerformLayout()
        Me.tabUpDateInsurance.ResumeLayout(False)
        CType(Me.ckCreateFile11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
