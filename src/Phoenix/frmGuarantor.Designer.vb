Partial Class frmGuarantor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGuarantor))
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
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.layoutControlMain = New DevExpress.XtraLayout.LayoutControl()
        Me.txtFirstName = New DevExpress.XtraEditors.TextEdit()
        Me.txtLastName = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtState = New DevExpress.XtraEditors.TextEdit()
        Me.txtZip = New DevExpress.XtraEditors.TextEdit()
        Me.txtFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.txtMiddleName = New DevExpress.XtraEditors.TextEdit()
        Me.txtSuffix = New DevExpress.XtraEditors.TextEdit()
        Me.dtpDOB = New DevExpress.XtraEditors.DateEdit()
        Me.cboGender = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtHomePhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtWorkPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtWorkExt = New DevExpress.XtraEditors.TextEdit()
        Me.txtMobilePhone = New DevExpress.XtraEditors.TextEdit()
        Me.cboEthnicity = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.tknRace = New DevExpress.XtraEditors.TokenEdit()
        Me.sluCaseEmployer = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtEmployerName = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmployerAddress1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmployerCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmployerAddress2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmployerState = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmployerZip = New DevExpress.XtraEditors.TextEdit()
        Me.txtNickname = New DevExpress.XtraEditors.TextEdit()
        Me.txtSalutation = New DevExpress.XtraEditors.TextEdit()
        Me.txtSSN = New DevExpress.XtraEditors.TextEdit()
        Me.lcgInsurance = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciLastName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCity = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInactive = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFirstName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMiddle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSuffix = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDOB = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciHomePhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWorkPhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWorkExt = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMobilePhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEthnicity = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRaceToken = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSex = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgUncommonEmployer = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciLastName1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCity1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCaseEmployer = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSalutation = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNickname = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSSN = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tbrPatients.SuspendLayout()
        CType(Me.layoutControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutControlMain.SuspendLayout()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuffix.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGender.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHomePhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkExt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobilePhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEthnicity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tknRace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluCaseEmployer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerZip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNickname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalutation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgInsurance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSuffix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciHomePhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWorkPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWorkExt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMobilePhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEthnicity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRaceToken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgUncommonEmployer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCity1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseEmployer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSalutation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNickname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrPatients
        '
        Me.tbrPatients.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFirst, Me.cmdPrevious, Me.txtQCode, Me.cmdLayout, Me.cmdSave, Me.cmdNext, Me.cmdLast, Me.ToolStripSeparator1, Me.cmdLookup, Me.cmdDelete, Me.cmdAdd})
        Me.tbrPatients.Location = New System.Drawing.Point(0, 0)
        Me.tbrPatients.Name = "tbrPatients"
        Me.tbrPatients.Size = New System.Drawing.Size(800, 25)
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
        Me.txtQCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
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
        Me.cmdSave.Text = "Save"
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
        'cmdDelete
        '
        Me.cmdDelete.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdDelete.Image = My.Resources.Resources.delete
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 22)
        Me.cmdDelete.Text = "Delete"
        '
        'cmdAdd
        '
        Me.cmdAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAdd.Image = My.Resources.Resources.add
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 22)
        Me.cmdAdd.Text = "Add"
        '
        'layoutControlMain
        '
        Me.layoutControlMain.Controls.Add(Me.txtFirstName)
        Me.layoutControlMain.Controls.Add(Me.txtLastName)
        Me.layoutControlMain.Controls.Add(Me.txtAddress1)
        Me.layoutControlMain.Controls.Add(Me.txtAddress2)
        Me.layoutControlMain.Controls.Add(Me.txtCity)
        Me.layoutControlMain.Controls.Add(Me.txtState)
        Me.layoutControlMain.Controls.Add(Me.txtZip)
        Me.layoutControlMain.Controls.Add(Me.txtFax)
        Me.layoutControlMain.Controls.Add(Me.txtEmail)
        Me.layoutControlMain.Controls.Add(Me.chkInactive)
        Me.layoutControlMain.Controls.Add(Me.txtMiddleName)
        Me.layoutControlMain.Controls.Add(Me.txtSuffix)
        Me.layoutControlMain.Controls.Add(Me.dtpDOB)
        Me.layoutControlMain.Controls.Add(Me.cboGender)
        Me.layoutControlMain.Controls.Add(Me.txtHomePhone)
        Me.layoutControlMain.Controls.Add(Me.txtWorkPhone)
        Me.layoutControlMain.Controls.Add(Me.txtWorkExt)
        Me.layoutControlMain.Controls.Add(Me.txtMobilePhone)
        Me.layoutControlMain.Controls.Add(Me.cboEthnicity)
        Me.layoutControlMain.Controls.Add(Me.tknRace)
        Me.layoutControlMain.Controls.Add(Me.sluCaseEmployer)
        Me.layoutControlMain.Controls.Add(Me.txtEmployerName)
        Me.layoutControlMain.Controls.Add(Me.txtEmployerAddress1)
        Me.layoutControlMain.Controls.Add(Me.txtEmployerCity)
        Me.layoutControlMain.Controls.Add(Me.txtEmployerAddress2)
        Me.layoutControlMain.Controls.Add(Me.txtEmployerState)
        Me.layoutControlMain.Controls.Add(Me.txtEmployerZip)
        Me.layoutControlMain.Controls.Add(Me.txtNickname)
        Me.layoutControlMain.Controls.Add(Me.txtSalutation)
        Me.layoutControlMain.Controls.Add(Me.txtSSN)
        Me.layoutControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutControlMain.Location = New System.Drawing.Point(0, 25)
        Me.layoutControlMain.Name = "layoutControlMain"
        Me.layoutControlMain.Root = Me.lcgInsurance
        Me.layoutControlMain.Size = New System.Drawing.Size(800, 425)
        Me.layoutControlMain.TabIndex = 3
        Me.layoutControlMain.Text = "LayoutControl1"
        '
        'txtFirstName
        '
        Me.txtFirstName.EnterMoveNextControl = True
        Me.txtFirstName.Location = New System.Drawing.Point(486, 12)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(236, 20)
        Me.txtFirstName.StyleController = Me.layoutControlMain
        Me.txtFirstName.TabIndex = 22
        '
        'txtLastName
        '
        Me.txtLastName.EnterMoveNextControl = True
        Me.txtLastName.Location = New System.Drawing.Point(91, 12)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(312, 20)
        Me.txtLastName.StyleController = Me.layoutControlMain
        Me.txtLastName.TabIndex = 4
        '
        'txtAddress1
        '
        Me.txtAddress1.EnterMoveNextControl = True
        Me.txtAddress1.Location = New System.Drawing.Point(91, 84)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(312, 20)
        Me.txtAddress1.StyleController = Me.layoutControlMain
        Me.txtAddress1.TabIndex = 5
        '
        'txtAddress2
        '
        Me.txtAddress2.EnterMoveNextControl = True
        Me.txtAddress2.Location = New System.Drawing.Point(486, 84)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(302, 20)
        Me.txtAddress2.StyleController = Me.layoutControlMain
        Me.txtAddress2.TabIndex = 6
        '
        'txtCity
        '
        Me.txtCity.EnterMoveNextControl = True
        Me.txtCity.Location = New System.Drawing.Point(224, 108)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(431, 20)
        Me.txtCity.StyleController = Me.layoutControlMain
        Me.txtCity.TabIndex = 7
        '
        'txtState
        '
        Me.txtState.EnterMoveNextControl = True
        Me.txtState.Location = New System.Drawing.Point(738, 108)
        Me.txtState.Name = "txtState"
        Me.txtState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtState.Properties.MaxLength = 2
        Me.txtState.Size = New System.Drawing.Size(50, 20)
        Me.txtState.StyleController = Me.layoutControlMain
        Me.txtState.TabIndex = 8
        '
        'txtZip
        '
        Me.txtZip.EnterMoveNextControl = True
        Me.txtZip.Location = New System.Drawing.Point(91, 108)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtZip.Properties.MaskSettings.Set("mask", "00000-9999")
        Me.txtZip.Properties.MaxLength = 10
        Me.txtZip.Size = New System.Drawing.Size(50, 20)
        Me.txtZip.StyleController = Me.layoutControlMain
        Me.txtZip.TabIndex = 9
        '
        'txtFax
        '
        Me.txtFax.EnterMoveNextControl = True
        Me.txtFax.Location = New System.Drawing.Point(91, 132)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtFax.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtFax.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtFax.Properties.UseMaskAsDisplayFormat = True
        Me.txtFax.Size = New System.Drawing.Size(142, 20)
        Me.txtFax.StyleController = Me.layoutControlMain
        Me.txtFax.TabIndex = 11
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(316, 132)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtEmail.Size = New System.Drawing.Size(472, 20)
        Me.txtEmail.StyleController = Me.layoutControlMain
        Me.txtEmail.TabIndex = 12
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(726, 12)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive"
        Me.chkInactive.Size = New System.Drawing.Size(62, 20)
        Me.chkInactive.StyleController = Me.layoutControlMain
        Me.chkInactive.TabIndex = 18
        Me.chkInactive.TabStop = False
        '
        'txtMiddleName
        '
        Me.txtMiddleName.EnterMoveNextControl = True
        Me.txtMiddleName.Location = New System.Drawing.Point(91, 36)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(312, 20)
        Me.txtMiddleName.StyleController = Me.layoutControlMain
        Me.txtMiddleName.TabIndex = 23
        '
        'txtSuffix
        '
        Me.txtSuffix.EnterMoveNextControl = True
        Me.txtSuffix.Location = New System.Drawing.Point(486, 36)
        Me.txtSuffix.Name = "txtSuffix"
        Me.txtSuffix.Size = New System.Drawing.Size(302, 20)
        Me.txtSuffix.StyleController = Me.layoutControlMain
        Me.txtSuffix.TabIndex = 24
        '
        'dtpDOB
        '
        Me.dtpDOB.EditValue = Nothing
        Me.dtpDOB.EnterMoveNextControl = True
        Me.dtpDOB.Location = New System.Drawing.Point(91, 156)
        Me.dtpDOB.Name = "dtpDOB"
        Me.dtpDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpDOB.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.DateTimeMaskManager))
        Me.dtpDOB.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpDOB.Properties.MaskSettings.Set("mask", "MM/dd/yyyy")
        Me.dtpDOB.Size = New System.Drawing.Size(142, 20)
        Me.dtpDOB.StyleController = Me.layoutControlMain
        Me.dtpDOB.TabIndex = 20
        Me.dtpDOB.Tag = "PATIENT|DOB"
        '
        'cboGender
        '
        Me.cboGender.EnterMoveNextControl = True
        Me.cboGender.Location = New System.Drawing.Point(316, 156)
        Me.cboGender.Name = "cboGender"
        Me.cboGender.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboGender.Properties.Items.AddRange(New Object() {"Female", "Male", "Unknown"})
        Me.cboGender.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboGender.Size = New System.Drawing.Size(194, 20)
        Me.cboGender.StyleController = Me.layoutControlMain
        Me.cboGender.TabIndex = 15
        Me.cboGender.Tag = "PATIENT|SEX"
        '
        'txtHomePhone
        '
        Me.txtHomePhone.EnterMoveNextControl = True
        Me.txtHomePhone.Location = New System.Drawing.Point(91, 180)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegExpMaskManager))
        Me.txtHomePhone.Properties.MaskSettings.Set("allowBlankInput", True)
        Me.txtHomePhone.Properties.MaskSettings.Set("mask", "(\(\d\d\d\) )?\d{1,3}-\d\d-\d\d")
        Me.txtHomePhone.Size = New System.Drawing.Size(307, 20)
        Me.txtHomePhone.StyleController = Me.layoutControlMain
        Me.txtHomePhone.TabIndex = 31
        Me.txtHomePhone.Tag = "PATIENT|HOME_PHONE"
        '
        'txtWorkPhone
        '
        Me.txtWorkPhone.EnterMoveNextControl = True
        Me.txtWorkPhone.Location = New System.Drawing.Point(91, 204)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        Me.txtWorkPhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegExpMaskManager))
        Me.txtWorkPhone.Properties.MaskSettings.Set("allowBlankInput", True)
        Me.txtWorkPhone.Properties.MaskSettings.Set("mask", "(\(\d\d\d\) )?\d{1,3}-\d\d-\d\d")
        Me.txtWorkPhone.Size = New System.Drawing.Size(307, 20)
        Me.txtWorkPhone.StyleController = Me.layoutControlMain
        Me.txtWorkPhone.TabIndex = 33
        Me.txtWorkPhone.Tag = "PATIENT|WORK_PHONE"
        '
        'txtWorkExt
        '
        Me.txtWorkExt.EnterMoveNextControl = True
        Me.txtWorkExt.Location = New System.Drawing.Point(481, 204)
        Me.txtWorkExt.Name = "txtWorkExt"
        Me.txtWorkExt.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtWorkExt.Properties.MaskSettings.Set("mask", "\d?\d?\d?\d?\d?")
        Me.txtWorkExt.Size = New System.Drawing.Size(307, 20)
        Me.txtWorkExt.StyleController = Me.layoutControlMain
        Me.txtWorkExt.TabIndex = 34
        Me.txtWorkExt.Tag = "PATIENT|WORK_EXT"
        '
        'txtMobilePhone
        '
        Me.txtMobilePhone.EnterMoveNextControl = True
        Me.txtMobilePhone.Location = New System.Drawing.Point(481, 180)
        Me.txtMobilePhone.Name = "txtMobilePhone"
        Me.txtMobilePhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtMobilePhone.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtMobilePhone.Size = New System.Drawing.Size(307, 20)
        Me.txtMobilePhone.StyleController = Me.layoutControlMain
        Me.txtMobilePhone.TabIndex = 32
        '
        'cboEthnicity
        '
        Me.cboEthnicity.EnterMoveNextControl = True
        Me.cboEthnicity.Location = New System.Drawing.Point(91, 228)
        Me.cboEthnicity.Name = "cboEthnicity"
        Me.cboEthnicity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.cboEthnicity.Properties.Items.AddRange(New Object() {"Hispanic or Latino", "Not Hispanic or Latino", "Declined"})
        Me.cboEthnicity.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboEthnicity.Size = New System.Drawing.Size(307, 20)
        Me.cboEthnicity.StyleController = Me.layoutControlMain
        Me.cboEthnicity.TabIndex = 37
        '
        'tknRace
        '
        Me.tknRace.EnterMoveNextControl = True
        Me.tknRace.Location = New System.Drawing.Point(481, 228)
        Me.tknRace.Name = "tknRace"
        Me.tknRace.Properties.MaxTokenCount = 2
        Me.tknRace.Properties.Separators.AddRange(New String() {","})
        Me.tknRace.Properties.ShowRemoveTokenButtons = True
        Me.tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("American Indian or Alaska Native", "I"))
        Me.tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Asian", "A"))
        Me.tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Black or African American", "B"))
        Me.tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Native Hawaiian or Other Pacific Islander", "P"))
        Me.tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("White", "W"))
        Me.tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Other", "E"))
        Me.tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Declined", "7"))
        Me.tknRace.Size = New System.Drawing.Size(307, 20)
        Me.tknRace.StyleController = Me.layoutControlMain
        Me.tknRace.TabIndex = 174
        '
        'sluCaseEmployer
        '
        Me.sluCaseEmployer.EnterMoveNextControl = True
        Me.sluCaseEmployer.Location = New System.Drawing.Point(103, 284)
        Me.sluCaseEmployer.Name = "sluCaseEmployer"
        Me.sluCaseEmployer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.sluCaseEmployer.Properties.NullText = ""
        Me.sluCaseEmployer.Properties.PopupView = Me.GridView2
        Me.sluCaseEmployer.Size = New System.Drawing.Size(673, 20)
        Me.sluCaseEmployer.StyleController = Me.layoutControlMain
        Me.sluCaseEmployer.TabIndex = 200
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'txtEmployerName
        '
        Me.txtEmployerName.EnterMoveNextControl = True
        Me.txtEmployerName.Location = New System.Drawing.Point(103, 308)
        Me.txtEmployerName.Name = "txtEmployerName"
        Me.txtEmployerName.Size = New System.Drawing.Size(673, 20)
        Me.txtEmployerName.StyleController = Me.layoutControlMain
        Me.txtEmployerName.TabIndex = 4
        '
        'txtEmployerAddress1
        '
        Me.txtEmployerAddress1.EnterMoveNextControl = True
        Me.txtEmployerAddress1.Location = New System.Drawing.Point(103, 332)
        Me.txtEmployerAddress1.Name = "txtEmployerAddress1"
        Me.txtEmployerAddress1.Size = New System.Drawing.Size(673, 20)
        Me.txtEmployerAddress1.StyleController = Me.layoutControlMain
        Me.txtEmployerAddress1.TabIndex = 5
        '
        'txtEmployerCity
        '
        Me.txtEmployerCity.EnterMoveNextControl = True
        Me.txtEmployerCity.Location = New System.Drawing.Point(263, 380)
        Me.txtEmployerCity.Name = "txtEmployerCity"
        Me.txtEmployerCity.Size = New System.Drawing.Size(352, 20)
        Me.txtEmployerCity.StyleController = Me.layoutControlMain
        Me.txtEmployerCity.TabIndex = 7
        '
        'txtEmployerAddress2
        '
        Me.txtEmployerAddress2.EnterMoveNextControl = True
        Me.txtEmployerAddress2.Location = New System.Drawing.Point(103, 356)
        Me.txtEmployerAddress2.Name = "txtEmployerAddress2"
        Me.txtEmployerAddress2.Size = New System.Drawing.Size(673, 20)
        Me.txtEmployerAddress2.StyleController = Me.layoutControlMain
        Me.txtEmployerAddress2.TabIndex = 6
        '
        'txtEmployerState
        '
        Me.txtEmployerState.EnterMoveNextControl = True
        Me.txtEmployerState.Location = New System.Drawing.Point(698, 380)
        Me.txtEmployerState.Name = "txtEmployerState"
        Me.txtEmployerState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmployerState.Properties.MaxLength = 2
        Me.txtEmployerState.Size = New System.Drawing.Size(78, 20)
        Me.txtEmployerState.StyleController = Me.layoutControlMain
        Me.txtEmployerState.TabIndex = 8
        '
        'txtEmployerZip
        '
        Me.txtEmployerZip.EnterMoveNextControl = True
        Me.txtEmployerZip.Location = New System.Drawing.Point(103, 380)
        Me.txtEmployerZip.Name = "txtEmployerZip"
        Me.txtEmployerZip.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtEmployerZip.Properties.MaskSettings.Set("mask", "00000-9999")
        Me.txtEmployerZip.Properties.MaxLength = 10
        Me.txtEmployerZip.Size = New System.Drawing.Size(77, 20)
        Me.txtEmployerZip.StyleController = Me.layoutControlMain
        Me.txtEmployerZip.TabIndex = 9
        '
        'txtNickname
        '
        Me.txtNickname.EnterMoveNextControl = True
        Me.txtNickname.Location = New System.Drawing.Point(486, 60)
        Me.txtNickname.Name = "txtNickname"
        Me.txtNickname.Size = New System.Drawing.Size(302, 20)
        Me.txtNickname.StyleController = Me.layoutControlMain
        Me.txtNickname.TabIndex = 201
        '
        'txtSalutation
        '
        Me.txtSalutation.EnterMoveNextControl = True
        Me.txtSalutation.Location = New System.Drawing.Point(91, 60)
        Me.txtSalutation.Name = "txtSalutation"
        Me.txtSalutation.Size = New System.Drawing.Size(312, 20)
        Me.txtSalutation.StyleController = Me.layoutControlMain
        Me.txtSalutation.TabIndex = 202
        '
        'txtSSN
        '
        Me.txtSSN.EnterMoveNextControl = True
        Me.txtSSN.Location = New System.Drawing.Point(609, 156)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtSSN.Properties.MaskSettings.Set("mask", "\d\d\d-\d\d-\d\d\d\d")
        Me.txtSSN.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtSSN.Size = New System.Drawing.Size(179, 20)
        Me.txtSSN.StyleController = Me.layoutControlMain
        Me.txtSSN.TabIndex = 35
        '
        'lcgInsurance
        '
        Me.lcgInsurance.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgInsurance.GroupBordersVisible = False
        Me.lcgInsurance.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciLastName, Me.LayoutControlItem1, Me.lciCity, Me.LayoutControlItem2, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem7, Me.lciInactive, Me.lciFirstName, Me.lciMiddle, Me.lciSuffix, Me.lciDOB, Me.lciHomePhone, Me.lciWorkPhone, Me.lciWorkExt, Me.lciMobilePhone, Me.lciEthnicity, Me.lciRaceToken, Me.LayoutControlItem8, Me.lciSex, Me.lcgUncommonEmployer, Me.lciSalutation, Me.lciNickname, Me.lciSSN})
        Me.lcgInsurance.Name = "Root"
        Me.lcgInsurance.Size = New System.Drawing.Size(800, 425)
        Me.lcgInsurance.TextVisible = False
        '
        'lciLastName
        '
        Me.lciLastName.Control = Me.txtLastName
        Me.lciLastName.Location = New System.Drawing.Point(0, 0)
        Me.lciLastName.Name = "lciLastName"
        Me.lciLastName.Size = New System.Drawing.Size(395, 24)
        Me.lciLastName.Text = "Last Name"
        Me.lciLastName.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtAddress1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(395, 24)
        Me.LayoutControlItem1.Text = "Address 1"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciCity
        '
        Me.lciCity.Control = Me.txtCity
        Me.lciCity.Location = New System.Drawing.Point(133, 96)
        Me.lciCity.Name = "lciCity"
        Me.lciCity.Size = New System.Drawing.Size(514, 24)
        Me.lciCity.Text = "City"
        Me.lciCity.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtAddress2
        Me.LayoutControlItem2.Location = New System.Drawing.Point(395, 72)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(385, 24)
        Me.LayoutControlItem2.Text = "Address 2"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtState
        Me.LayoutControlItem4.Location = New System.Drawing.Point(647, 96)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(133, 24)
        Me.LayoutControlItem4.Text = "State"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtZip
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(133, 24)
        Me.LayoutControlItem5.Text = "Zip"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txtFax
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(225, 24)
        Me.LayoutControlItem7.Text = "Fax"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciInactive
        '
        Me.lciInactive.Control = Me.chkInactive
        Me.lciInactive.Location = New System.Drawing.Point(714, 0)
        Me.lciInactive.Name = "lciInactive"
        Me.lciInactive.Size = New System.Drawing.Size(66, 24)
        Me.lciInactive.Text = "Inactive"
        Me.lciInactive.TextVisible = False
        '
        'lciFirstName
        '
        Me.lciFirstName.Control = Me.txtFirstName
        Me.lciFirstName.Location = New System.Drawing.Point(395, 0)
        Me.lciFirstName.Name = "lciFirstName"
        Me.lciFirstName.Size = New System.Drawing.Size(319, 24)
        Me.lciFirstName.Text = "First Name"
        Me.lciFirstName.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciMiddle
        '
        Me.lciMiddle.Control = Me.txtMiddleName
        Me.lciMiddle.Location = New System.Drawing.Point(0, 24)
        Me.lciMiddle.Name = "lciMiddle"
        Me.lciMiddle.Size = New System.Drawing.Size(395, 24)
        Me.lciMiddle.Text = "Middle Name"
        Me.lciMiddle.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciSuffix
        '
        Me.lciSuffix.Control = Me.txtSuffix
        Me.lciSuffix.Location = New System.Drawing.Point(395, 24)
        Me.lciSuffix.Name = "lciSuffix"
        Me.lciSuffix.Size = New System.Drawing.Size(385, 24)
        Me.lciSuffix.Text = "Suffix"
        Me.lciSuffix.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciDOB
        '
        Me.lciDOB.Control = Me.dtpDOB
        Me.lciDOB.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDOB.CustomizationFormText = "Date of Birth"
        Me.lciDOB.Location = New System.Drawing.Point(0, 144)
        Me.lciDOB.Name = "lciDOB"
        Me.lciDOB.Size = New System.Drawing.Size(225, 24)
        Me.lciDOB.Text = "Date of Birth"
        Me.lciDOB.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciHomePhone
        '
        Me.lciHomePhone.Control = Me.txtHomePhone
        Me.lciHomePhone.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciHomePhone.CustomizationFormText = "Home Phone"
        Me.lciHomePhone.Location = New System.Drawing.Point(0, 168)
        Me.lciHomePhone.Name = "lciHomePhone"
        Me.lciHomePhone.Size = New System.Drawing.Size(390, 24)
        Me.lciHomePhone.Text = "Home Phone"
        Me.lciHomePhone.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciWorkPhone
        '
        Me.lciWorkPhone.Control = Me.txtWorkPhone
        Me.lciWorkPhone.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciWorkPhone.CustomizationFormText = "Work Phone"
        Me.lciWorkPhone.Location = New System.Drawing.Point(0, 192)
        Me.lciWorkPhone.Name = "lciWorkPhone"
        Me.lciWorkPhone.Size = New System.Drawing.Size(390, 24)
        Me.lciWorkPhone.Text = "Work Phone"
        Me.lciWorkPhone.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciWorkExt
        '
        Me.lciWorkExt.Control = Me.txtWorkExt
        Me.lciWorkExt.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciWorkExt.CustomizationFormText = "Work Extension"
        Me.lciWorkExt.Location = New System.Drawing.Point(390, 192)
        Me.lciWorkExt.Name = "lciWorkExt"
        Me.lciWorkExt.Size = New System.Drawing.Size(390, 24)
        Me.lciWorkExt.Text = "Work Extension"
        Me.lciWorkExt.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciMobilePhone
        '
        Me.lciMobilePhone.Control = Me.txtMobilePhone
        Me.lciMobilePhone.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciMobilePhone.CustomizationFormText = "Mobile Phone"
        Me.lciMobilePhone.Location = New System.Drawing.Point(390, 168)
        Me.lciMobilePhone.Name = "lciMobilePhone"
        Me.lciMobilePhone.Size = New System.Drawing.Size(390, 24)
        Me.lciMobilePhone.Text = "Mobile Phone"
        Me.lciMobilePhone.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciEthnicity
        '
        Me.lciEthnicity.Control = Me.cboEthnicity
        Me.lciEthnicity.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciEthnicity.CustomizationFormText = "Ethnicity"
        Me.lciEthnicity.Location = New System.Drawing.Point(0, 216)
        Me.lciEthnicity.Name = "lciEthnicity"
        Me.lciEthnicity.Size = New System.Drawing.Size(390, 24)
        Me.lciEthnicity.Text = "Ethnicity"
        Me.lciEthnicity.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciRaceToken
        '
        Me.lciRaceToken.Control = Me.tknRace
        Me.lciRaceToken.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciRaceToken.CustomizationFormText = "Race"
        Me.lciRaceToken.Location = New System.Drawing.Point(390, 216)
        Me.lciRaceToken.Name = "lciRaceToken"
        Me.lciRaceToken.Size = New System.Drawing.Size(390, 24)
        Me.lciRaceToken.Text = "Race"
        Me.lciRaceToken.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtEmail
        Me.LayoutControlItem8.Location = New System.Drawing.Point(225, 120)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(555, 24)
        Me.LayoutControlItem8.Text = "Email"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciSex
        '
        Me.lciSex.Control = Me.cboGender
        Me.lciSex.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSex.CustomizationFormText = "Sex"
        Me.lciSex.Location = New System.Drawing.Point(225, 144)
        Me.lciSex.Name = "lciSex"
        Me.lciSex.Size = New System.Drawing.Size(277, 24)
        Me.lciSex.Text = "Sex"
        Me.lciSex.TextSize = New System.Drawing.Size(75, 13)
        '
        'lcgUncommonEmployer
        '
        Me.lcgUncommonEmployer.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciLastName1, Me.LayoutControlItem3, Me.lciCity1, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlItem9, Me.lciCaseEmployer})
        Me.lcgUncommonEmployer.Location = New System.Drawing.Point(0, 240)
        Me.lcgUncommonEmployer.Name = "lcgUncommonEmployer"
        Me.lcgUncommonEmployer.Size = New System.Drawing.Size(780, 165)
        Me.lcgUncommonEmployer.Text = "Employer"
        '
        'lciLastName1
        '
        Me.lciLastName1.Control = Me.txtEmployerName
        Me.lciLastName1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciLastName1.CustomizationFormText = "Last Name"
        Me.lciLastName1.Location = New System.Drawing.Point(0, 24)
        Me.lciLastName1.Name = "lciLastName1"
        Me.lciLastName1.Size = New System.Drawing.Size(756, 24)
        Me.lciLastName1.Text = "Employer Name"
        Me.lciLastName1.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtEmployerAddress1
        Me.LayoutControlItem3.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem3.CustomizationFormText = "Address 1"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(756, 24)
        Me.LayoutControlItem3.Text = "Address 1"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciCity1
        '
        Me.lciCity1.Control = Me.txtEmployerCity
        Me.lciCity1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCity1.CustomizationFormText = "City"
        Me.lciCity1.Location = New System.Drawing.Point(160, 96)
        Me.lciCity1.Name = "lciCity1"
        Me.lciCity1.Size = New System.Drawing.Size(435, 25)
        Me.lciCity1.Text = "City"
        Me.lciCity1.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtEmployerState
        Me.LayoutControlItem10.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem10.CustomizationFormText = "State"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(595, 96)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(161, 25)
        Me.LayoutControlItem10.Text = "State"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtEmployerZip
        Me.LayoutControlItem11.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem11.CustomizationFormText = "Zip"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(160, 25)
        Me.LayoutControlItem11.Text = "Zip"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtEmployerAddress2
        Me.LayoutControlItem9.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem9.CustomizationFormText = "Address 2"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(756, 24)
        Me.LayoutControlItem9.Text = "Address 2"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciCaseEmployer
        '
        Me.lciCaseEmployer.Control = Me.sluCaseEmployer
        Me.lciCaseEmployer.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciCaseEmployer.CustomizationFormText = "Employer"
        Me.lciCaseEmployer.Location = New System.Drawing.Point(0, 0)
        Me.lciCaseEmployer.Name = "lciCaseEmployer"
        Me.lciCaseEmployer.Size = New System.Drawing.Size(756, 24)
        Me.lciCaseEmployer.Text = "Employer"
        Me.lciCaseEmployer.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciSalutation
        '
        Me.lciSalutation.Control = Me.txtSalutation
        Me.lciSalutation.Location = New System.Drawing.Point(0, 48)
        Me.lciSalutation.Name = "lciSalutation"
        Me.lciSalutation.Size = New System.Drawing.Size(395, 24)
        Me.lciSalutation.Text = "Salutation"
        Me.lciSalutation.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciNickname
        '
        Me.lciNickname.Control = Me.txtNickname
        Me.lciNickname.Location = New System.Drawing.Point(395, 48)
        Me.lciNickname.Name = "lciNickname"
        Me.lciNickname.Size = New System.Drawing.Size(385, 24)
        Me.lciNickname.Text = "Nickname"
        Me.lciNickname.TextSize = New System.Drawing.Size(75, 13)
        '
        'lciSSN
        '
        Me.lciSSN.Control = Me.txtSSN
        Me.lciSSN.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSSN.CustomizationFormText = "Social Security       "
        Me.lciSSN.Location = New System.Drawing.Point(502, 144)
        Me.lciSSN.Name = "lciSSN"
        Me.lciSSN.Size = New System.Drawing.Size(278, 24)
        Me.lciSSN.Text = "Social Security       "
        Me.lciSSN.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciSSN.TextSize = New System.Drawing.Size(90, 13)
        Me.lciSSN.TextToControlDistance = 5
        '
        'frmGuarantor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.layoutControlMain)
        Me.Controls.Add(Me.tbrPatients)
        Me.KeyPreview = True
        Me.Name = "frmGuarantor"
        Me.Text = "Guarantor"
        Me.tbrPatients.ResumeLayout(False)
        Me.tbrPatients.PerformLayout()
        CType(Me.layoutControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layoutControlMain.ResumeLayout(False)
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuffix.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGender.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHomePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkExt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobilePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEthnicity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tknRace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluCaseEmployer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNickname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalutation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgInsurance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSuffix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciHomePhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWorkPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWorkExt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMobilePhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEthnicity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRaceToken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgUncommonEmployer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLastName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCity1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCaseEmployer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSalutation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNickname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSSN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
