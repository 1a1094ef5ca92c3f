Partial Class frmAddresses
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddresses))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.tbrAddresses = New System.Windows.Forms.ToolStrip()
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
        Me.cmdMagicFill = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.LayoutControlAddresses = New DevExpress.XtraLayout.LayoutControl()
        Me.lupQualifier2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupQualifier1 = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupExQ2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupExQ1 = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtExID2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtExID1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtExTaxonomy = New DevExpress.XtraEditors.TextEdit()
        Me.txtEXNPI = New DevExpress.XtraEditors.TextEdit()
        Me.sluExInsuranceCategory = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit2View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluExInsurance = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.flxIDExceptions = New System.Windows.Forms.DataGridView()
        Me.colUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsuranceCompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaxonomy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQualifier1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQualifier2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtWorkEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtHomeEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtMobile = New DevExpress.XtraEditors.TextEdit()
        Me.txtFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtExtension = New DevExpress.XtraEditors.TextEdit()
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtZip = New DevExpress.XtraEditors.TextEdit()
        Me.txtState = New DevExpress.XtraEditors.TextEdit()
        Me.txtCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtMiddleName = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirstName = New DevExpress.XtraEditors.TextEdit()
        Me.txtLastName = New DevExpress.XtraEditors.TextEdit()
        Me.txtFullName = New DevExpress.XtraEditors.TextEdit()
        Me.txtTaxonomy = New DevExpress.XtraEditors.TextEdit()
        Me.txtNPI = New DevExpress.XtraEditors.TextEdit()
        Me.txtID1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtID2 = New DevExpress.XtraEditors.TextEdit()
        Me.cmdExCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdExOK = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciPhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExtension = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFax = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgIDExceptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciIDExceptions = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgExceptionDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciExceptionInsuranceCompany = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExceptionInsuranceCategory = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExceptionNPI = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExceptionTaxonomy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExceptionID1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExceptionID2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExQ1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExQ2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciHomeEmail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgDefaultIDs = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciNPI = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciID2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciID1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTaxonomy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciQ1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciQ2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMobile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWorkEmail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFullTitle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAddress1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAddress2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciZip = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCity = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciState = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLastName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.licFirstName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.licMiddleName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.splitNPISearch = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LayoutControlNPISearch = New DevExpress.XtraLayout.LayoutControl()
        Me.GridNPISearch = New DevExpress.XtraGrid.GridControl()
        Me.viewNPISearch = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cmdUseSelectedNPI = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCancelNPI = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tbrAddresses.SuspendLayout()
        CType(Me.LayoutControlAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlAddresses.SuspendLayout()
        CType(Me.lupQualifier2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupQualifier1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupExQ2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupExQ1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExID2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExID1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExTaxonomy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEXNPI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluExInsuranceCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluExInsurance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxIDExceptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHomeEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFullName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxonomy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNPI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExtension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgIDExceptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIDExceptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgExceptionDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExceptionInsuranceCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExceptionInsuranceCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExceptionNPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExceptionTaxonomy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExceptionID1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExceptionID2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExQ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExQ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciHomeEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDefaultIDs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciID2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciID1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTaxonomy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWorkEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFullTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.licFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.licMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitNPISearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitNPISearch.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitNPISearch.Panel1.SuspendLayout()
        CType(Me.splitNPISearch.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitNPISearch.Panel2.SuspendLayout()
        Me.splitNPISearch.SuspendLayout()
        CType(Me.LayoutControlNPISearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlNPISearch.SuspendLayout()
        CType(Me.GridNPISearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewNPISearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrAddresses
        '
        Me.tbrAddresses.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFirst, Me.cmdPrevious, Me.txtQCode, Me.cmdLayout, Me.cmdSave, Me.cmdNext, Me.cmdLast, Me.ToolStripSeparator1, Me.cmdLookup, Me.cmdDelete, Me.cmdMagicFill, Me.cmdAdd})
        Me.tbrAddresses.Location = New System.Drawing.Point(0, 0)
        Me.tbrAddresses.Name = "tbrAddresses"
        Me.tbrAddresses.Size = New System.Drawing.Size(848, 25)
        Me.tbrAddresses.TabIndex = 2
        Me.tbrAddresses.Text = "ToolStrip1"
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
        'cmdMagicFill
        '
        Me.cmdMagicFill.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdMagicFill.Image = My.Resources.Resources.Magic16
        Me.cmdMagicFill.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMagicFill.Name = "cmdMagicFill"
        Me.cmdMagicFill.Size = New System.Drawing.Size(78, 22)
        Me.cmdMagicFill.Text = "Magic Fill"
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
        'LayoutControlAddresses
        '
        Me.LayoutControlAddresses.Controls.Add(Me.lupQualifier2)
        Me.LayoutControlAddresses.Controls.Add(Me.lupQualifier1)
        Me.LayoutControlAddresses.Controls.Add(Me.lupExQ2)
        Me.LayoutControlAddresses.Controls.Add(Me.lupExQ1)
        Me.LayoutControlAddresses.Controls.Add(Me.txtExID2)
        Me.LayoutControlAddresses.Controls.Add(Me.txtExID1)
        Me.LayoutControlAddresses.Controls.Add(Me.txtExTaxonomy)
        Me.LayoutControlAddresses.Controls.Add(Me.txtEXNPI)
        Me.LayoutControlAddresses.Controls.Add(Me.sluExInsuranceCategory)
        Me.LayoutControlAddresses.Controls.Add(Me.sluExInsurance)
        Me.LayoutControlAddresses.Controls.Add(Me.chkInactive)
        Me.LayoutControlAddresses.Controls.Add(Me.flxIDExceptions)
        Me.LayoutControlAddresses.Controls.Add(Me.txtWorkEmail)
        Me.LayoutControlAddresses.Controls.Add(Me.txtHomeEmail)
        Me.LayoutControlAddresses.Controls.Add(Me.txtMobile)
        Me.LayoutControlAddresses.Controls.Add(Me.txtFax)
        Me.LayoutControlAddresses.Controls.Add(Me.txtExtension)
        Me.LayoutControlAddresses.Controls.Add(Me.txtPhone)
        Me.LayoutControlAddresses.Controls.Add(Me.txtZip)
        Me.LayoutControlAddresses.Controls.Add(Me.txtState)
        Me.LayoutControlAddresses.Controls.Add(Me.txtCity)
        Me.LayoutControlAddresses.Controls.Add(Me.txtAddress2)
        Me.LayoutControlAddresses.Controls.Add(Me.txtAddress1)
        Me.LayoutControlAddresses.Controls.Add(Me.txtMiddleName)
        Me.LayoutControlAddresses.Controls.Add(Me.txtFirstName)
        Me.LayoutControlAddresses.Controls.Add(Me.txtLastName)
        Me.LayoutControlAddresses.Controls.Add(Me.txtFullName)
        Me.LayoutControlAddresses.Controls.Add(Me.txtTaxonomy)
        Me.LayoutControlAddresses.Controls.Add(Me.txtNPI)
        Me.LayoutControlAddresses.Controls.Add(Me.txtID1)
        Me.LayoutControlAddresses.Controls.Add(Me.txtID2)
        Me.LayoutControlAddresses.Controls.Add(Me.cmdExCancel)
        Me.LayoutControlAddresses.Controls.Add(Me.cmdExOK)
        Me.LayoutControlAddresses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlAddresses.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlAddresses.Name = "LayoutControlAddresses"
        Me.LayoutControlAddresses.Root = Me.Root
        Me.LayoutControlAddresses.Size = New System.Drawing.Size(848, 770)
        Me.LayoutControlAddresses.TabIndex = 3
        Me.LayoutControlAddresses.Text = "LayoutControl1"
        '
        'lupQualifier2
        '
        Me.lupQualifier2.EnterMoveNextControl = True
        Me.lupQualifier2.Location = New System.Drawing.Point(124, 236)
        Me.lupQualifier2.Name = "lupQualifier2"
        Me.lupQualifier2.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQualifier2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupQualifier2.Properties.NullText = ""
        Me.lupQualifier2.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQualifier2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupQualifier2.Size = New System.Drawing.Size(297, 20)
        Me.lupQualifier2.StyleController = Me.LayoutControlAddresses
        Me.lupQualifier2.TabIndex = 39
        '
        'lupQualifier1
        '
        Me.lupQualifier1.EnterMoveNextControl = True
        Me.lupQualifier1.Location = New System.Drawing.Point(124, 212)
        Me.lupQualifier1.Name = "lupQualifier1"
        Me.lupQualifier1.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQualifier1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupQualifier1.Properties.NullText = ""
        Me.lupQualifier1.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQualifier1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupQualifier1.Size = New System.Drawing.Size(297, 20)
        Me.lupQualifier1.StyleController = Me.LayoutControlAddresses
        Me.lupQualifier1.TabIndex = 38
        '
        'lupExQ2
        '
        Me.lupExQ2.EnterMoveNextControl = True
        Me.lupExQ2.Location = New System.Drawing.Point(538, 434)
        Me.lupExQ2.Name = "lupExQ2"
        Me.lupExQ2.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupExQ2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupExQ2.Properties.NullText = ""
        Me.lupExQ2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupExQ2.Size = New System.Drawing.Size(120, 20)
        Me.lupExQ2.StyleController = Me.LayoutControlAddresses
        Me.lupExQ2.TabIndex = 37
        '
        'lupExQ1
        '
        Me.lupExQ1.EnterMoveNextControl = True
        Me.lupExQ1.Location = New System.Drawing.Point(538, 410)
        Me.lupExQ1.Name = "lupExQ1"
        Me.lupExQ1.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupExQ1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupExQ1.Properties.NullText = ""
        Me.lupExQ1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupExQ1.Size = New System.Drawing.Size(120, 20)
        Me.lupExQ1.StyleController = Me.LayoutControlAddresses
        Me.lupExQ1.TabIndex = 36
        '
        'txtExID2
        '
        Me.txtExID2.EnterMoveNextControl = True
        Me.txtExID2.Location = New System.Drawing.Point(762, 434)
        Me.txtExID2.Name = "txtExID2"
        Me.txtExID2.Size = New System.Drawing.Size(50, 20)
        Me.txtExID2.StyleController = Me.LayoutControlAddresses
        Me.txtExID2.TabIndex = 33
        '
        'txtExID1
        '
        Me.txtExID1.EnterMoveNextControl = True
        Me.txtExID1.Location = New System.Drawing.Point(762, 410)
        Me.txtExID1.Name = "txtExID1"
        Me.txtExID1.Size = New System.Drawing.Size(50, 20)
        Me.txtExID1.StyleController = Me.LayoutControlAddresses
        Me.txtExID1.TabIndex = 32
        '
        'txtExTaxonomy
        '
        Me.txtExTaxonomy.EnterMoveNextControl = True
        Me.txtExTaxonomy.Location = New System.Drawing.Point(762, 386)
        Me.txtExTaxonomy.Name = "txtExTaxonomy"
        Me.txtExTaxonomy.Properties.MaxLength = 10
        Me.txtExTaxonomy.Size = New System.Drawing.Size(50, 20)
        Me.txtExTaxonomy.StyleController = Me.LayoutControlAddresses
        Me.txtExTaxonomy.TabIndex = 30
        '
        'txtEXNPI
        '
        Me.txtEXNPI.EnterMoveNextControl = True
        Me.txtEXNPI.Location = New System.Drawing.Point(538, 386)
        Me.txtEXNPI.Name = "txtEXNPI"
        Me.txtEXNPI.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtEXNPI.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtEXNPI.Properties.MaskSettings.Set("mask", "0000000000")
        Me.txtEXNPI.Properties.MaxLength = 10
        Me.txtEXNPI.Size = New System.Drawing.Size(120, 20)
        Me.txtEXNPI.StyleController = Me.LayoutControlAddresses
        Me.txtEXNPI.TabIndex = 29
        '
        'sluExInsuranceCategory
        '
        Me.sluExInsuranceCategory.EnterMoveNextControl = True
        Me.sluExInsuranceCategory.Location = New System.Drawing.Point(538, 362)
        Me.sluExInsuranceCategory.Name = "sluExInsuranceCategory"
        Me.sluExInsuranceCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluExInsuranceCategory.Properties.NullText = ""
        Me.sluExInsuranceCategory.Properties.PopupView = Me.SearchLookUpEdit2View
        Me.sluExInsuranceCategory.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.sluExInsuranceCategory.Size = New System.Drawing.Size(274, 20)
        Me.sluExInsuranceCategory.StyleController = Me.LayoutControlAddresses
        Me.sluExInsuranceCategory.TabIndex = 28
        '
        'SearchLookUpEdit2View
        '
        Me.SearchLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit2View.Name = "SearchLookUpEdit2View"
        Me.SearchLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit2View.OptionsView.ShowGroupPanel = False
        '
        'sluExInsurance
        '
        Me.sluExInsurance.EnterMoveNextControl = True
        Me.sluExInsurance.Location = New System.Drawing.Point(538, 338)
        Me.sluExInsurance.Name = "sluExInsurance"
        Me.sluExInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluExInsurance.Properties.NullText = ""
        Me.sluExInsurance.Properties.PopupView = Me.SearchLookUpEdit1View
        Me.sluExInsurance.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.sluExInsurance.Size = New System.Drawing.Size(274, 20)
        Me.sluExInsurance.StyleController = Me.LayoutControlAddresses
        Me.sluExInsurance.TabIndex = 27
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'chkInactive
        '
        Me.chkInactive.Location = New System.Drawing.Point(762, 12)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive"
        Me.chkInactive.Size = New System.Drawing.Size(74, 20)
        Me.chkInactive.StyleController = Me.LayoutControlAddresses
        Me.chkInactive.TabIndex = 26
        '
        'flxIDExceptions
        '
        Me.flxIDExceptions.AllowUserToAddRows = False
        Me.flxIDExceptions.AllowUserToDeleteRows = False
        Me.flxIDExceptions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxIDExceptions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUID, Me.colInsuranceCompany, Me.colInsCategory, Me.colNPI, Me.colTaxonomy, Me.colQualifier1, Me.colID1, Me.colQualifier2, Me.colID2})
        Me.flxIDExceptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxIDExceptions.Location = New System.Drawing.Point(24, 306)
        Me.flxIDExceptions.MultiSelect = False
        Me.flxIDExceptions.Name = "flxIDExceptions"
        Me.flxIDExceptions.ReadOnly = True
        Me.flxIDExceptions.RowHeadersWidth = 20
        Me.flxIDExceptions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxIDExceptions.Size = New System.Drawing.Size(398, 440)
        Me.flxIDExceptions.TabIndex = 19
        '
        'colUID
        '
        Me.colUID.HeaderText = "UID"
        Me.colUID.Name = "colUID"
        Me.colUID.ReadOnly = True
        Me.colUID.Visible = False
        '
        'colInsuranceCompany
        '
        Me.colInsuranceCompany.HeaderText = "Ins Company"
        Me.colInsuranceCompany.Name = "colInsuranceCompany"
        Me.colInsuranceCompany.ReadOnly = True
        '
        'colInsCategory
        '
        Me.colInsCategory.HeaderText = "Ins Category"
        Me.colInsCategory.Name = "colInsCategory"
        Me.colInsCategory.ReadOnly = True
        '
        'colNPI
        '
        Me.colNPI.HeaderText = "NPI"
        Me.colNPI.Name = "colNPI"
        Me.colNPI.ReadOnly = True
        '
        'colTaxonomy
        '
        Me.colTaxonomy.HeaderText = "Taxonomy"
        Me.colTaxonomy.Name = "colTaxonomy"
        Me.colTaxonomy.ReadOnly = True
        '
        'colQualifier1
        '
        Me.colQualifier1.HeaderText = "Qualifier 1"
        Me.colQualifier1.Name = "colQualifier1"
        Me.colQualifier1.ReadOnly = True
        '
        'colID1
        '
        Me.colID1.HeaderText = "ID 1"
        Me.colID1.Name = "colID1"
        Me.colID1.ReadOnly = True
        '
        'colQualifier2
        '
        Me.colQualifier2.HeaderText = "Qualifer 2"
        Me.colQualifier2.Name = "colQualifier2"
        Me.colQualifier2.ReadOnly = True
        '
        'colID2
        '
        Me.colID2.HeaderText = "ID 2"
        Me.colID2.Name = "colID2"
        Me.colID2.ReadOnly = True
        '
        'txtWorkEmail
        '
        Me.txtWorkEmail.EnterMoveNextControl = True
        Me.txtWorkEmail.Location = New System.Drawing.Point(693, 132)
        Me.txtWorkEmail.Name = "txtWorkEmail"
        Me.txtWorkEmail.Size = New System.Drawing.Size(143, 20)
        Me.txtWorkEmail.StyleController = Me.LayoutControlAddresses
        Me.txtWorkEmail.TabIndex = 18
        '
        'txtHomeEmail
        '
        Me.txtHomeEmail.EnterMoveNextControl = True
        Me.txtHomeEmail.Location = New System.Drawing.Point(693, 108)
        Me.txtHomeEmail.Name = "txtHomeEmail"
        Me.txtHomeEmail.Size = New System.Drawing.Size(143, 20)
        Me.txtHomeEmail.StyleController = Me.LayoutControlAddresses
        Me.txtHomeEmail.TabIndex = 17
        '
        'txtMobile
        '
        Me.txtMobile.EnterMoveNextControl = True
        Me.txtMobile.Location = New System.Drawing.Point(400, 132)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtMobile.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtMobile.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtMobile.Properties.UseMaskAsDisplayFormat = True
        Me.txtMobile.Size = New System.Drawing.Size(189, 20)
        Me.txtMobile.StyleController = Me.LayoutControlAddresses
        Me.txtMobile.TabIndex = 16
        '
        'txtFax
        '
        Me.txtFax.EnterMoveNextControl = True
        Me.txtFax.Location = New System.Drawing.Point(112, 132)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtFax.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtFax.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtFax.Properties.UseMaskAsDisplayFormat = True
        Me.txtFax.Size = New System.Drawing.Size(184, 20)
        Me.txtFax.StyleController = Me.LayoutControlAddresses
        Me.txtFax.TabIndex = 15
        '
        'txtExtension
        '
        Me.txtExtension.EnterMoveNextControl = True
        Me.txtExtension.Location = New System.Drawing.Point(400, 108)
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(189, 20)
        Me.txtExtension.StyleController = Me.LayoutControlAddresses
        Me.txtExtension.TabIndex = 14
        '
        'txtPhone
        '
        Me.txtPhone.EnterMoveNextControl = True
        Me.txtPhone.Location = New System.Drawing.Point(112, 108)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtPhone.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtPhone.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtPhone.Properties.UseMaskAsDisplayFormat = True
        Me.txtPhone.Size = New System.Drawing.Size(184, 20)
        Me.txtPhone.StyleController = Me.LayoutControlAddresses
        Me.txtPhone.TabIndex = 13
        '
        'txtZip
        '
        Me.txtZip.EnterMoveNextControl = True
        Me.txtZip.Location = New System.Drawing.Point(112, 84)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Properties.AdvancedModeOptions.AutoCompleteMode = DevExpress.XtraEditors.TextEditAutoCompleteMode.SuggestAppend
        Me.txtZip.Properties.AdvancedModeOptions.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtZip.Properties.UseMaskAsDisplayFormat = True
        Me.txtZip.Size = New System.Drawing.Size(268, 20)
        Me.txtZip.StyleController = Me.LayoutControlAddresses
        Me.txtZip.TabIndex = 12
        '
        'txtState
        '
        Me.txtState.EnterMoveNextControl = True
        Me.txtState.Location = New System.Drawing.Point(786, 84)
        Me.txtState.Name = "txtState"
        Me.txtState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtState.Properties.MaxLength = 2
        Me.txtState.Size = New System.Drawing.Size(50, 20)
        Me.txtState.StyleController = Me.LayoutControlAddresses
        Me.txtState.TabIndex = 11
        '
        'txtCity
        '
        Me.txtCity.EnterMoveNextControl = True
        Me.txtCity.Location = New System.Drawing.Point(484, 84)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(198, 20)
        Me.txtCity.StyleController = Me.LayoutControlAddresses
        Me.txtCity.TabIndex = 10
        '
        'txtAddress2
        '
        Me.txtAddress2.EnterMoveNextControl = True
        Me.txtAddress2.Location = New System.Drawing.Point(484, 60)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(352, 20)
        Me.txtAddress2.StyleController = Me.LayoutControlAddresses
        Me.txtAddress2.TabIndex = 9
        '
        'txtAddress1
        '
        Me.txtAddress1.EnterMoveNextControl = True
        Me.txtAddress1.Location = New System.Drawing.Point(112, 60)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(268, 20)
        Me.txtAddress1.StyleController = Me.LayoutControlAddresses
        Me.txtAddress1.TabIndex = 8
        '
        'txtMiddleName
        '
        Me.txtMiddleName.EnterMoveNextControl = True
        Me.txtMiddleName.Location = New System.Drawing.Point(712, 36)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(124, 20)
        Me.txtMiddleName.StyleController = Me.LayoutControlAddresses
        Me.txtMiddleName.TabIndex = 7
        '
        'txtFirstName
        '
        Me.txtFirstName.EnterMoveNextControl = True
        Me.txtFirstName.Location = New System.Drawing.Point(484, 36)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(124, 20)
        Me.txtFirstName.StyleController = Me.LayoutControlAddresses
        Me.txtFirstName.TabIndex = 6
        '
        'txtLastName
        '
        Me.txtLastName.EnterMoveNextControl = True
        Me.txtLastName.Location = New System.Drawing.Point(112, 36)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(268, 20)
        Me.txtLastName.StyleController = Me.LayoutControlAddresses
        Me.txtLastName.TabIndex = 5
        '
        'txtFullName
        '
        Me.txtFullName.EnterMoveNextControl = True
        Me.txtFullName.Location = New System.Drawing.Point(112, 12)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(646, 20)
        Me.txtFullName.StyleController = Me.LayoutControlAddresses
        Me.txtFullName.TabIndex = 4
        '
        'txtTaxonomy
        '
        Me.txtTaxonomy.EnterMoveNextControl = True
        Me.txtTaxonomy.Location = New System.Drawing.Point(525, 188)
        Me.txtTaxonomy.Name = "txtTaxonomy"
        Me.txtTaxonomy.Properties.MaxLength = 10
        Me.txtTaxonomy.Size = New System.Drawing.Size(299, 20)
        Me.txtTaxonomy.StyleController = Me.LayoutControlAddresses
        Me.txtTaxonomy.TabIndex = 21
        '
        'txtNPI
        '
        Me.txtNPI.EnterMoveNextControl = True
        Me.txtNPI.Location = New System.Drawing.Point(124, 188)
        Me.txtNPI.Name = "txtNPI"
        Me.txtNPI.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtNPI.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtNPI.Properties.MaskSettings.Set("mask", "0000000000")
        Me.txtNPI.Properties.MaxLength = 10
        Me.txtNPI.Size = New System.Drawing.Size(297, 20)
        Me.txtNPI.StyleController = Me.LayoutControlAddresses
        Me.txtNPI.TabIndex = 22
        '
        'txtID1
        '
        Me.txtID1.EnterMoveNextControl = True
        Me.txtID1.Location = New System.Drawing.Point(525, 212)
        Me.txtID1.Name = "txtID1"
        Me.txtID1.Size = New System.Drawing.Size(299, 20)
        Me.txtID1.StyleController = Me.LayoutControlAddresses
        Me.txtID1.TabIndex = 23
        '
        'txtID2
        '
        Me.txtID2.EnterMoveNextControl = True
        Me.txtID2.Location = New System.Drawing.Point(525, 236)
        Me.txtID2.Name = "txtID2"
        Me.txtID2.Size = New System.Drawing.Size(299, 20)
        Me.txtID2.StyleController = Me.LayoutControlAddresses
        Me.txtID2.TabIndex = 24
        '
        'cmdExCancel
        '
        Me.cmdExCancel.Location = New System.Drawing.Point(438, 458)
        Me.cmdExCancel.Name = "cmdExCancel"
        Me.cmdExCancel.Size = New System.Drawing.Size(220, 22)
        Me.cmdExCancel.StyleController = Me.LayoutControlAddresses
        Me.cmdExCancel.TabIndex = 34
        Me.cmdExCancel.Text = "&Cancel"
        '
        'cmdExOK
        '
        Me.cmdExOK.Location = New System.Drawing.Point(662, 458)
        Me.cmdExOK.Name = "cmdExOK"
        Me.cmdExOK.Size = New System.Drawing.Size(150, 22)
        Me.cmdExOK.StyleController = Me.LayoutControlAddresses
        Me.cmdExOK.TabIndex = 35
        Me.cmdExOK.Text = "&OK"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPhone, Me.lciExtension, Me.lciFax, Me.lcgIDExceptions, Me.lciHomeEmail, Me.lcgDefaultIDs, Me.lciMobile, Me.lciWorkEmail, Me.lciFullTitle, Me.LayoutControlItem2, Me.lciAddress1, Me.lciAddress2, Me.lciZip, Me.lciCity, Me.lciState, Me.lciLastName, Me.licFirstName, Me.licMiddleName})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(848, 770)
        Me.Root.TextVisible = False
        '
        'lciPhone
        '
        Me.lciPhone.Control = Me.txtPhone
        Me.lciPhone.Location = New System.Drawing.Point(0, 96)
        Me.lciPhone.Name = "lciPhone"
        Me.lciPhone.Size = New System.Drawing.Size(288, 24)
        Me.lciPhone.Text = "Phone"
        Me.lciPhone.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExtension
        '
        Me.lciExtension.Control = Me.txtExtension
        Me.lciExtension.Location = New System.Drawing.Point(288, 96)
        Me.lciExtension.Name = "lciExtension"
        Me.lciExtension.Size = New System.Drawing.Size(293, 24)
        Me.lciExtension.Text = "Extension"
        Me.lciExtension.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciFax
        '
        Me.lciFax.Control = Me.txtFax
        Me.lciFax.Location = New System.Drawing.Point(0, 120)
        Me.lciFax.Name = "lciFax"
        Me.lciFax.Size = New System.Drawing.Size(288, 24)
        Me.lciFax.Text = "Fax"
        Me.lciFax.TextSize = New System.Drawing.Size(96, 13)
        '
        'lcgIDExceptions
        '
        Me.lcgIDExceptions.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add ID", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Copy ID", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit ID", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete ID", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgIDExceptions.ExpandOnDoubleClick = True
        Me.lcgIDExceptions.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgIDExceptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciIDExceptions, Me.lcgExceptionDetails})
        Me.lcgIDExceptions.Location = New System.Drawing.Point(0, 260)
        Me.lcgIDExceptions.Name = "lcgIDExceptions"
        Me.lcgIDExceptions.Size = New System.Drawing.Size(828, 490)
        Me.lcgIDExceptions.Text = "ID Exceptions"
        '
        'lciIDExceptions
        '
        Me.lciIDExceptions.Control = Me.flxIDExceptions
        Me.lciIDExceptions.Location = New System.Drawing.Point(0, 0)
        Me.lciIDExceptions.MinSize = New System.Drawing.Size(104, 200)
        Me.lciIDExceptions.Name = "lciIDExceptions"
        Me.lciIDExceptions.Size = New System.Drawing.Size(402, 444)
        Me.lciIDExceptions.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciIDExceptions.Text = "IDs"
        Me.lciIDExceptions.TextVisible = False
        '
        'lcgExceptionDetails
        '
        Me.lcgExceptionDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciExceptionInsuranceCompany, Me.lciExceptionInsuranceCategory, Me.lciExceptionNPI, Me.lciExceptionTaxonomy, Me.lciExceptionID1, Me.lciExceptionID2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.lciExQ1, Me.lciExQ2})
        Me.lcgExceptionDetails.Location = New System.Drawing.Point(402, 0)
        Me.lcgExceptionDetails.Name = "lcgExceptionDetails"
        Me.lcgExceptionDetails.Size = New System.Drawing.Size(402, 444)
        Me.lcgExceptionDetails.Text = "Exception Details"
        Me.lcgExceptionDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciExceptionInsuranceCompany
        '
        Me.lciExceptionInsuranceCompany.Control = Me.sluExInsurance
        Me.lciExceptionInsuranceCompany.Location = New System.Drawing.Point(0, 0)
        Me.lciExceptionInsuranceCompany.Name = "lciExceptionInsuranceCompany"
        Me.lciExceptionInsuranceCompany.Size = New System.Drawing.Size(378, 24)
        Me.lciExceptionInsuranceCompany.Text = "Insurance Company"
        Me.lciExceptionInsuranceCompany.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExceptionInsuranceCategory
        '
        Me.lciExceptionInsuranceCategory.Control = Me.sluExInsuranceCategory
        Me.lciExceptionInsuranceCategory.Location = New System.Drawing.Point(0, 24)
        Me.lciExceptionInsuranceCategory.Name = "lciExceptionInsuranceCategory"
        Me.lciExceptionInsuranceCategory.Size = New System.Drawing.Size(378, 24)
        Me.lciExceptionInsuranceCategory.Text = "Insurance Category"
        Me.lciExceptionInsuranceCategory.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExceptionNPI
        '
        Me.lciExceptionNPI.Control = Me.txtEXNPI
        Me.lciExceptionNPI.Location = New System.Drawing.Point(0, 48)
        Me.lciExceptionNPI.Name = "lciExceptionNPI"
        Me.lciExceptionNPI.Size = New System.Drawing.Size(224, 24)
        Me.lciExceptionNPI.Text = "National Provider ID"
        Me.lciExceptionNPI.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExceptionTaxonomy
        '
        Me.lciExceptionTaxonomy.Control = Me.txtExTaxonomy
        Me.lciExceptionTaxonomy.Location = New System.Drawing.Point(224, 48)
        Me.lciExceptionTaxonomy.Name = "lciExceptionTaxonomy"
        Me.lciExceptionTaxonomy.Size = New System.Drawing.Size(154, 24)
        Me.lciExceptionTaxonomy.Text = "Taxonomy"
        Me.lciExceptionTaxonomy.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExceptionID1
        '
        Me.lciExceptionID1.Control = Me.txtExID1
        Me.lciExceptionID1.Location = New System.Drawing.Point(224, 72)
        Me.lciExceptionID1.Name = "lciExceptionID1"
        Me.lciExceptionID1.Size = New System.Drawing.Size(154, 24)
        Me.lciExceptionID1.Text = "ID 1"
        Me.lciExceptionID1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExceptionID2
        '
        Me.lciExceptionID2.Control = Me.txtExID2
        Me.lciExceptionID2.Location = New System.Drawing.Point(224, 96)
        Me.lciExceptionID2.Name = "lciExceptionID2"
        Me.lciExceptionID2.Size = New System.Drawing.Size(154, 24)
        Me.lciExceptionID2.Text = "ID 2"
        Me.lciExceptionID2.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cmdExCancel
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(224, 280)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.cmdExOK
        Me.LayoutControlItem4.Location = New System.Drawing.Point(224, 120)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(154, 280)
        Me.LayoutControlItem4.TextVisible = False
        '
        'lciExQ1
        '
        Me.lciExQ1.Control = Me.lupExQ1
        Me.lciExQ1.Location = New System.Drawing.Point(0, 72)
        Me.lciExQ1.Name = "lciExQ1"
        Me.lciExQ1.Size = New System.Drawing.Size(224, 24)
        Me.lciExQ1.Text = "Qualifier 1"
        Me.lciExQ1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExQ2
        '
        Me.lciExQ2.Control = Me.lupExQ2
        Me.lciExQ2.Location = New System.Drawing.Point(0, 96)
        Me.lciExQ2.Name = "lciExQ2"
        Me.lciExQ2.Size = New System.Drawing.Size(224, 24)
        Me.lciExQ2.Text = "Qualifier 2"
        Me.lciExQ2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciHomeEmail
        '
        Me.lciHomeEmail.Control = Me.txtHomeEmail
        Me.lciHomeEmail.Location = New System.Drawing.Point(581, 96)
        Me.lciHomeEmail.Name = "lciHomeEmail"
        Me.lciHomeEmail.Size = New System.Drawing.Size(247, 24)
        Me.lciHomeEmail.Text = "Home Email"
        Me.lciHomeEmail.TextSize = New System.Drawing.Size(96, 13)
        '
        'lcgDefaultIDs
        '
        Me.lcgDefaultIDs.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciNPI, Me.lciID2, Me.lciID1, Me.lciTaxonomy, Me.lciQ1, Me.lciQ2})
        Me.lcgDefaultIDs.Location = New System.Drawing.Point(0, 144)
        Me.lcgDefaultIDs.Name = "lcgDefaultIDs"
        Me.lcgDefaultIDs.Size = New System.Drawing.Size(828, 116)
        Me.lcgDefaultIDs.Text = "Default IDs"
        '
        'lciNPI
        '
        Me.lciNPI.Control = Me.txtNPI
        Me.lciNPI.Location = New System.Drawing.Point(0, 0)
        Me.lciNPI.Name = "lciNPI"
        Me.lciNPI.Size = New System.Drawing.Size(401, 24)
        Me.lciNPI.Text = "NPI"
        Me.lciNPI.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciID2
        '
        Me.lciID2.Control = Me.txtID2
        Me.lciID2.Location = New System.Drawing.Point(401, 48)
        Me.lciID2.Name = "lciID2"
        Me.lciID2.Size = New System.Drawing.Size(403, 24)
        Me.lciID2.Text = "ID2"
        Me.lciID2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciID1
        '
        Me.lciID1.Control = Me.txtID1
        Me.lciID1.Location = New System.Drawing.Point(401, 24)
        Me.lciID1.Name = "lciID1"
        Me.lciID1.Size = New System.Drawing.Size(403, 24)
        Me.lciID1.Text = "ID1"
        Me.lciID1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciTaxonomy
        '
        Me.lciTaxonomy.Control = Me.txtTaxonomy
        Me.lciTaxonomy.Location = New System.Drawing.Point(401, 0)
        Me.lciTaxonomy.Name = "lciTaxonomy"
        Me.lciTaxonomy.Size = New System.Drawing.Size(403, 24)
        Me.lciTaxonomy.Text = "Taxonomy"
        Me.lciTaxonomy.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciQ1
        '
        Me.lciQ1.Control = Me.lupQualifier1
        Me.lciQ1.Location = New System.Drawing.Point(0, 24)
        Me.lciQ1.Name = "lciQ1"
        Me.lciQ1.Size = New System.Drawing.Size(401, 24)
        Me.lciQ1.Text = "Qualifier 1"
        Me.lciQ1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciQ2
        '
        Me.lciQ2.Control = Me.lupQualifier2
        Me.lciQ2.Location = New System.Drawing.Point(0, 48)
        Me.lciQ2.Name = "lciQ2"
        Me.lciQ2.Size = New System.Drawing.Size(401, 24)
        Me.lciQ2.Text = "Qualifier 2"
        Me.lciQ2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciMobile
        '
        Me.lciMobile.Control = Me.txtMobile
        Me.lciMobile.Location = New System.Drawing.Point(288, 120)
        Me.lciMobile.Name = "lciMobile"
        Me.lciMobile.Size = New System.Drawing.Size(293, 24)
        Me.lciMobile.Text = "Mobile"
        Me.lciMobile.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciWorkEmail
        '
        Me.lciWorkEmail.Control = Me.txtWorkEmail
        Me.lciWorkEmail.Location = New System.Drawing.Point(581, 120)
        Me.lciWorkEmail.Name = "lciWorkEmail"
        Me.lciWorkEmail.Size = New System.Drawing.Size(247, 24)
        Me.lciWorkEmail.Text = "Work Email"
        Me.lciWorkEmail.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciFullTitle
        '
        Me.lciFullTitle.Control = Me.txtFullName
        Me.lciFullTitle.Location = New System.Drawing.Point(0, 0)
        Me.lciFullTitle.Name = "lciFullTitle"
        Me.lciFullTitle.Size = New System.Drawing.Size(750, 24)
        Me.lciFullTitle.Text = "Full Title"
        Me.lciFullTitle.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.chkInactive
        Me.LayoutControlItem2.Location = New System.Drawing.Point(750, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(78, 24)
        Me.LayoutControlItem2.TextVisible = False
        '
        'lciAddress1
        '
        Me.lciAddress1.Control = Me.txtAddress1
        Me.lciAddress1.Location = New System.Drawing.Point(0, 48)
        Me.lciAddress1.Name = "lciAddress1"
        Me.lciAddress1.Size = New System.Drawing.Size(372, 24)
        Me.lciAddress1.Text = "Address 1"
        Me.lciAddress1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciAddress2
        '
        Me.lciAddress2.Control = Me.txtAddress2
        Me.lciAddress2.Location = New System.Drawing.Point(372, 48)
        Me.lciAddress2.Name = "lciAddress2"
        Me.lciAddress2.Size = New System.Drawing.Size(456, 24)
        Me.lciAddress2.Text = "Address 2"
        Me.lciAddress2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciZip
        '
        Me.lciZip.Control = Me.txtZip
        Me.lciZip.Location = New System.Drawing.Point(0, 72)
        Me.lciZip.Name = "lciZip"
        Me.lciZip.Size = New System.Drawing.Size(372, 24)
        Me.lciZip.Text = "Zip"
        Me.lciZip.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciCity
        '
        Me.lciCity.Control = Me.txtCity
        Me.lciCity.Location = New System.Drawing.Point(372, 72)
        Me.lciCity.Name = "lciCity"
        Me.lciCity.Size = New System.Drawing.Size(302, 24)
        Me.lciCity.Text = "City"
        Me.lciCity.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciState
        '
        Me.lciState.Control = Me.txtState
        Me.lciState.Location = New System.Drawing.Point(674, 72)
        Me.lciState.Name = "lciState"
        Me.lciState.Size = New System.Drawing.Size(154, 24)
        Me.lciState.Text = "State"
        Me.lciState.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciLastName
        '
        Me.lciLastName.Control = Me.txtLastName
        Me.lciLastName.Location = New System.Drawing.Point(0, 24)
        Me.lciLastName.Name = "lciLastName"
        Me.lciLastName.Size = New System.Drawing.Size(372, 24)
        Me.lciLastName.Text = "Last Name"
        Me.lciLastName.TextSize = New System.Drawing.Size(96, 13)
        '
        'licFirstName
        '
        Me.licFirstName.Control = Me.txtFirstName
        Me.licFirstName.Location = New System.Drawing.Point(372, 24)
        Me.licFirstName.Name = "licFirstName"
        Me.licFirstName.Size = New System.Drawing.Size(228, 24)
        Me.licFirstName.Text = "First Name"
        Me.licFirstName.TextSize = New System.Drawing.Size(96, 13)
        '
        'licMiddleName
        '
        Me.licMiddleName.Control = Me.txtMiddleName
        Me.licMiddleName.Location = New System.Drawing.Point(600, 24)
        Me.licMiddleName.Name = "licMiddleName"
        Me.licMiddleName.Size = New System.Drawing.Size(228, 24)
        Me.licMiddleName.Text = "Middle Name"
        Me.licMiddleName.TextSize = New System.Drawing.Size(96, 13)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(875, 92)
        '
        'TextEdit15
        '
        Me.TextEdit15.Location = New System.Drawing.Point(549, 258)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Size = New System.Drawing.Size(334, 20)
        Me.TextEdit15.TabIndex = 23
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.TextEdit15
        Me.LayoutControlItem1.Location = New System.Drawing.Point(437, 246)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(438, 24)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(60, 13)
        '
        'splitNPISearch
        '
        Me.splitNPISearch.Collapsed = True
        Me.splitNPISearch.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
        Me.splitNPISearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitNPISearch.Horizontal = False
        Me.splitNPISearch.Location = New System.Drawing.Point(0, 25)
        Me.splitNPISearch.Name = "splitNPISearch"
        '
        'splitNPISearch.Panel1
        '
        Me.splitNPISearch.Panel1.Controls.Add(Me.LayoutControlNPISearch)
        Me.splitNPISearch.Panel1.Text = "Panel1"
        '
        'splitNPISearch.Panel2
        '
        Me.splitNPISearch.Panel2.Controls.Add(Me.LayoutControlAddresses)
        Me.splitNPISearch.Panel2.Text = "Panel2"
        Me.splitNPISearch.Size = New System.Drawing.Size(848, 776)
        Me.splitNPISearch.SplitterPosition = 408
        Me.splitNPISearch.TabIndex = 4
        '
        'LayoutControlNPISearch
        '
        Me.LayoutControlNPISearch.Controls.Add(Me.GridNPISearch)
        Me.LayoutControlNPISearch.Controls.Add(Me.cmdUseSelectedNPI)
        Me.LayoutControlNPISearch.Controls.Add(Me.cmdCancelNPI)
        Me.LayoutControlNPISearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlNPISearch.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlNPISearch.Name = "LayoutControlNPISearch"
        Me.LayoutControlNPISearch.Root = Me.LayoutControlGroup2
        Me.LayoutControlNPISearch.Size = New System.Drawing.Size(0, 0)
        Me.LayoutControlNPISearch.TabIndex = 0
        Me.LayoutControlNPISearch.Text = "LayoutControl1"
        '
        'GridNPISearch
        '
        Me.GridNPISearch.Location = New System.Drawing.Point(12, 12)
        Me.GridNPISearch.MainView = Me.viewNPISearch
        Me.GridNPISearch.Name = "GridNPISearch"
        Me.GridNPISearch.Size = New System.Drawing.Size(114, 20)
        Me.GridNPISearch.TabIndex = 0
        Me.GridNPISearch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewNPISearch})
        '
        'viewNPISearch
        '
        Me.viewNPISearch.GridControl = Me.GridNPISearch
        Me.viewNPISearch.Name = "viewNPISearch"
        Me.viewNPISearch.OptionsBehavior.ReadOnly = True
        Me.viewNPISearch.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewNPISearch.OptionsView.ShowGroupPanel = False
        '
        'cmdUseSelectedNPI
        '
        Me.cmdUseSelectedNPI.Location = New System.Drawing.Point(57, 36)
        Me.cmdUseSelectedNPI.Name = "cmdUseSelectedNPI"
        Me.cmdUseSelectedNPI.Size = New System.Drawing.Size(69, 22)
        Me.cmdUseSelectedNPI.StyleController = Me.LayoutControlNPISearch
        Me.cmdUseSelectedNPI.TabIndex = 2
        Me.cmdUseSelectedNPI.Text = "Use This NPI"
        '
        'cmdCancelNPI
        '
        Me.cmdCancelNPI.Location = New System.Drawing.Point(12, 36)
        Me.cmdCancelNPI.Name = "cmdCancelNPI"
        Me.cmdCancelNPI.Size = New System.Drawing.Size(41, 22)
        Me.cmdCancelNPI.StyleController = Me.LayoutControlNPISearch
        Me.cmdCancelNPI.TabIndex = 3
        Me.cmdCancelNPI.Text = "Cancel"
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7})
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(138, 70)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.cmdUseSelectedNPI
        Me.LayoutControlItem5.Location = New System.Drawing.Point(45, 24)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(73, 26)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.GridNPISearch
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(118, 24)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.cmdCancelNPI
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(45, 26)
        Me.LayoutControlItem7.TextVisible = False
        '
        'frmAddresses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 801)
        Me.Controls.Add(Me.splitNPISearch)
        Me.Controls.Add(Me.tbrAddresses)
        Me.Name = "frmAddresses"
        Me.Text = "Addresses"
        Me.tbrAddresses.ResumeLayout(False)
        Me.tbrAddresses.PerformLayout()
        CType(Me.LayoutControlAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlAddresses.ResumeLayout(False)
        CType(Me.lupQualifier2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupQualifier1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupExQ2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupExQ1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExID2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExID1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExTaxonomy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEXNPI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluExInsuranceCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluExInsurance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxIDExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHomeEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFullName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxonomy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNPI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExtension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgIDExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIDExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgExceptionDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionInsuranceCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionInsuranceCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionNPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionTaxonomy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionID1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExceptionID2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExQ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExQ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciHomeEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDefaultIDs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciID2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciID1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTaxonomy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWorkEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFullTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.licFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.licMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitNPISearch.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNPISearch.Panel1.ResumeLayout(False)
        CType(Me.splitNPISearch.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNPISearch.Panel2.ResumeLayout(False)
        CType(Me.splitNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNPISearch.ResumeLayout(False)
        CType(Me.LayoutControlNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlNPISearch.ResumeLayout(False)
        CType(Me.GridNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
