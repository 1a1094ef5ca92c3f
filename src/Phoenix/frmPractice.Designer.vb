Partial Class frmPractice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPractice))
        Me.LayoutControlProvider = New DevExpress.XtraLayout.LayoutControl()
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
        Me.flxIDExceptions = New System.Windows.Forms.DataGridView()
        Me.colUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsuranceCompany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInsCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNPI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUseSSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTaxID = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.txtFullName = New DevExpress.XtraEditors.TextEdit()
        Me.txtTaxonomy = New DevExpress.XtraEditors.TextEdit()
        Me.txtNPI = New DevExpress.XtraEditors.TextEdit()
        Me.txtID1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtID2 = New DevExpress.XtraEditors.TextEdit()
        Me.cmdExCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdExOK = New DevExpress.XtraEditors.SimpleButton()
        Me.txtSSN = New DevExpress.XtraEditors.TextEdit()
        Me.txtTaxID = New DevExpress.XtraEditors.TextEdit()
        Me.txtExSSN = New DevExpress.XtraEditors.TextEdit()
        Me.txtExTaxID = New DevExpress.XtraEditors.TextEdit()
        Me.cboExUseTaxID = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboUseTaxID = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtPayToPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtPayToFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtPayToAddress1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtPayToAddress2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtPayToZip = New DevExpress.XtraEditors.TextEdit()
        Me.txtPayToCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtPayToState = New DevExpress.XtraEditors.TextEdit()
        Me.txtExtra1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtExtra2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtExtra3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtPayToName = New DevExpress.XtraEditors.TextEdit()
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
        Me.lciExCancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExOK = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExQ1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExQ2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExUseTaxID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExSSN = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExTaxID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciHomeEmail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgDefaultIDs = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciNPI = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciID2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciID1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTaxonomy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciQ1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciQ2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSSN = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTaxID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExUseTaxID1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMobile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWorkEmail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFullTitle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAddress1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAddress2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciZip = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCity = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciState = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgPracticePayTo = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciPayToPhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPayToAddress1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPayToAddress2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPayToZip = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPayToCity = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPayToState = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPayToFax = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExtra1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExtra2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExtra3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPayToName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tbrProvider = New System.Windows.Forms.ToolStrip()
        Me.cmdLayout = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuCustomizeLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdMagicFill = New System.Windows.Forms.ToolStripLabel()
        Me.splitNPISearch = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LayoutControlNPISearch = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GridNPISearch = New DevExpress.XtraGrid.GridControl()
        Me.viewNPISearch = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cmdUseSelectedNPI = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCancelNPI = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControlProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlProvider.SuspendLayout()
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
        CType(Me.txtFullName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxonomy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNPI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExSSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExTaxID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboExUseTaxID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUseTaxID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayToPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayToFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayToAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayToAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayToZip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayToCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayToState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExtra1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExtra2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExtra3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayToName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lciExCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExQ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExQ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExUseTaxID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExTaxID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciHomeEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDefaultIDs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciID2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciID1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTaxonomy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTaxID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExUseTaxID1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWorkEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFullTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPracticePayTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPayToPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPayToAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPayToAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPayToZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPayToCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPayToState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPayToFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExtra1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExtra2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExtra3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPayToName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrProvider.SuspendLayout()
        CType(Me.splitNPISearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitNPISearch.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitNPISearch.Panel1.SuspendLayout()
        CType(Me.splitNPISearch.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitNPISearch.Panel2.SuspendLayout()
        Me.splitNPISearch.SuspendLayout()
        CType(Me.LayoutControlNPISearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlNPISearch.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridNPISearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewNPISearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlProvider
        '
        Me.LayoutControlProvider.Controls.Add(Me.lupQualifier2)
        Me.LayoutControlProvider.Controls.Add(Me.lupQualifier1)
        Me.LayoutControlProvider.Controls.Add(Me.lupExQ2)
        Me.LayoutControlProvider.Controls.Add(Me.lupExQ1)
        Me.LayoutControlProvider.Controls.Add(Me.txtExID2)
        Me.LayoutControlProvider.Controls.Add(Me.txtExID1)
        Me.LayoutControlProvider.Controls.Add(Me.txtExTaxonomy)
        Me.LayoutControlProvider.Controls.Add(Me.txtEXNPI)
        Me.LayoutControlProvider.Controls.Add(Me.sluExInsuranceCategory)
        Me.LayoutControlProvider.Controls.Add(Me.sluExInsurance)
        Me.LayoutControlProvider.Controls.Add(Me.flxIDExceptions)
        Me.LayoutControlProvider.Controls.Add(Me.txtWorkEmail)
        Me.LayoutControlProvider.Controls.Add(Me.txtHomeEmail)
        Me.LayoutControlProvider.Controls.Add(Me.txtMobile)
        Me.LayoutControlProvider.Controls.Add(Me.txtFax)
        Me.LayoutControlProvider.Controls.Add(Me.txtExtension)
        Me.LayoutControlProvider.Controls.Add(Me.txtPhone)
        Me.LayoutControlProvider.Controls.Add(Me.txtZip)
        Me.LayoutControlProvider.Controls.Add(Me.txtState)
        Me.LayoutControlProvider.Controls.Add(Me.txtCity)
        Me.LayoutControlProvider.Controls.Add(Me.txtAddress2)
        Me.LayoutControlProvider.Controls.Add(Me.txtAddress1)
        Me.LayoutControlProvider.Controls.Add(Me.txtFullName)
        Me.LayoutControlProvider.Controls.Add(Me.txtTaxonomy)
        Me.LayoutControlProvider.Controls.Add(Me.txtNPI)
        Me.LayoutControlProvider.Controls.Add(Me.txtID1)
        Me.LayoutControlProvider.Controls.Add(Me.txtID2)
        Me.LayoutControlProvider.Controls.Add(Me.cmdExCancel)
        Me.LayoutControlProvider.Controls.Add(Me.cmdExOK)
        Me.LayoutControlProvider.Controls.Add(Me.txtSSN)
        Me.LayoutControlProvider.Controls.Add(Me.txtTaxID)
        Me.LayoutControlProvider.Controls.Add(Me.txtExSSN)
        Me.LayoutControlProvider.Controls.Add(Me.txtExTaxID)
        Me.LayoutControlProvider.Controls.Add(Me.cboExUseTaxID)
        Me.LayoutControlProvider.Controls.Add(Me.cboUseTaxID)
        Me.LayoutControlProvider.Controls.Add(Me.txtPayToPhone)
        Me.LayoutControlProvider.Controls.Add(Me.txtPayToFax)
        Me.LayoutControlProvider.Controls.Add(Me.txtPayToAddress1)
        Me.LayoutControlProvider.Controls.Add(Me.txtPayToAddress2)
        Me.LayoutControlProvider.Controls.Add(Me.txtPayToZip)
        Me.LayoutControlProvider.Controls.Add(Me.txtPayToCity)
        Me.LayoutControlProvider.Controls.Add(Me.txtPayToState)
        Me.LayoutControlProvider.Controls.Add(Me.txtExtra1)
        Me.LayoutControlProvider.Controls.Add(Me.txtExtra2)
        Me.LayoutControlProvider.Controls.Add(Me.txtExtra3)
        Me.LayoutControlProvider.Controls.Add(Me.txtPayToName)
        Me.LayoutControlProvider.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlProvider.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlProvider.Name = "LayoutControlProvider"
        Me.LayoutControlProvider.Root = Me.Root
        Me.LayoutControlProvider.Size = New System.Drawing.Size(861, 847)
        Me.LayoutControlProvider.TabIndex = 5
        Me.LayoutControlProvider.Text = "LayoutControl1"
        '
        'lupQualifier2
        '
        Me.lupQualifier2.EnterMoveNextControl = True
        Me.lupQualifier2.Location = New System.Drawing.Point(124, 236)
        Me.lupQualifier2.Name = "lupQualifier2"
        Me.lupQualifier2.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQualifier2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupQualifier2.Properties.NullText = ""
        Me.lupQualifier2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupQualifier2.Size = New System.Drawing.Size(378, 20)
        Me.lupQualifier2.StyleController = Me.LayoutControlProvider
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
        Me.lupQualifier1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupQualifier1.Size = New System.Drawing.Size(378, 20)
        Me.lupQualifier1.StyleController = Me.LayoutControlProvider
        Me.lupQualifier1.TabIndex = 38
        '
        'lupExQ2
        '
        Me.lupExQ2.EditValue = ""
        Me.lupExQ2.EnterMoveNextControl = True
        Me.lupExQ2.Location = New System.Drawing.Point(544, 482)
        Me.lupExQ2.Name = "lupExQ2"
        Me.lupExQ2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupExQ2.Properties.NullText = ""
        Me.lupExQ2.Size = New System.Drawing.Size(98, 20)
        Me.lupExQ2.StyleController = Me.LayoutControlProvider
        Me.lupExQ2.TabIndex = 37
        '
        'lupExQ1
        '
        Me.lupExQ1.EnterMoveNextControl = True
        Me.lupExQ1.Location = New System.Drawing.Point(544, 458)
        Me.lupExQ1.Name = "lupExQ1"
        Me.lupExQ1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupExQ1.Properties.NullText = ""
        Me.lupExQ1.Size = New System.Drawing.Size(98, 20)
        Me.lupExQ1.StyleController = Me.LayoutControlProvider
        Me.lupExQ1.TabIndex = 36
        '
        'txtExID2
        '
        Me.txtExID2.EnterMoveNextControl = True
        Me.txtExID2.Location = New System.Drawing.Point(746, 482)
        Me.txtExID2.Name = "txtExID2"
        Me.txtExID2.Size = New System.Drawing.Size(79, 20)
        Me.txtExID2.StyleController = Me.LayoutControlProvider
        Me.txtExID2.TabIndex = 33
        '
        'txtExID1
        '
        Me.txtExID1.EnterMoveNextControl = True
        Me.txtExID1.Location = New System.Drawing.Point(746, 458)
        Me.txtExID1.Name = "txtExID1"
        Me.txtExID1.Size = New System.Drawing.Size(79, 20)
        Me.txtExID1.StyleController = Me.LayoutControlProvider
        Me.txtExID1.TabIndex = 32
        '
        'txtExTaxonomy
        '
        Me.txtExTaxonomy.EnterMoveNextControl = True
        Me.txtExTaxonomy.Location = New System.Drawing.Point(746, 434)
        Me.txtExTaxonomy.Name = "txtExTaxonomy"
        Me.txtExTaxonomy.Properties.MaxLength = 10
        Me.txtExTaxonomy.Size = New System.Drawing.Size(79, 20)
        Me.txtExTaxonomy.StyleController = Me.LayoutControlProvider
        Me.txtExTaxonomy.TabIndex = 30
        '
        'txtEXNPI
        '
        Me.txtEXNPI.EnterMoveNextControl = True
        Me.txtEXNPI.Location = New System.Drawing.Point(544, 434)
        Me.txtEXNPI.Name = "txtEXNPI"
        Me.txtEXNPI.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtEXNPI.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtEXNPI.Properties.MaskSettings.Set("mask", "0000000000")
        Me.txtEXNPI.Properties.MaxLength = 10
        Me.txtEXNPI.Size = New System.Drawing.Size(98, 20)
        Me.txtEXNPI.StyleController = Me.LayoutControlProvider
        Me.txtEXNPI.TabIndex = 29
        '
        'sluExInsuranceCategory
        '
        Me.sluExInsuranceCategory.EnterMoveNextControl = True
        Me.sluExInsuranceCategory.Location = New System.Drawing.Point(544, 362)
        Me.sluExInsuranceCategory.Name = "sluExInsuranceCategory"
        Me.sluExInsuranceCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluExInsuranceCategory.Properties.NullText = ""
        Me.sluExInsuranceCategory.Properties.PopupView = Me.SearchLookUpEdit2View
        Me.sluExInsuranceCategory.Size = New System.Drawing.Size(281, 20)
        Me.sluExInsuranceCategory.StyleController = Me.LayoutControlProvider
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
        Me.sluExInsurance.EditValue = ""
        Me.sluExInsurance.EnterMoveNextControl = True
        Me.sluExInsurance.Location = New System.Drawing.Point(544, 338)
        Me.sluExInsurance.Name = "sluExInsurance"
        Me.sluExInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluExInsurance.Properties.NullText = ""
        Me.sluExInsurance.Properties.PopupView = Me.SearchLookUpEdit1View
        Me.sluExInsurance.Properties.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.UseEditorWidth
        Me.sluExInsurance.Size = New System.Drawing.Size(281, 20)
        Me.sluExInsurance.StyleController = Me.LayoutControlProvider
        Me.sluExInsurance.TabIndex = 27
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'flxIDExceptions
        '
        Me.flxIDExceptions.AllowUserToAddRows = False
        Me.flxIDExceptions.AllowUserToDeleteRows = False
        Me.flxIDExceptions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxIDExceptions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUID, Me.colInsuranceCompany, Me.colInsCategory, Me.colNPI, Me.colUseSSN, Me.colSSN, Me.colTaxID, Me.colTaxonomy, Me.colQualifier1, Me.colID1, Me.colQualifier2, Me.colID2})
        Me.flxIDExceptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxIDExceptions.Location = New System.Drawing.Point(24, 306)
        Me.flxIDExceptions.MultiSelect = False
        Me.flxIDExceptions.Name = "flxIDExceptions"
        Me.flxIDExceptions.ReadOnly = True
        Me.flxIDExceptions.RowHeadersWidth = 20
        Me.flxIDExceptions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxIDExceptions.Size = New System.Drawing.Size(404, 234)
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
        'colUseSSN
        '
        Me.colUseSSN.HeaderText = "Use SSN"
        Me.colUseSSN.Name = "colUseSSN"
        Me.colUseSSN.ReadOnly = True
        '
        'colSSN
        '
        Me.colSSN.HeaderText = "SSN"
        Me.colSSN.Name = "colSSN"
        Me.colSSN.ReadOnly = True
        '
        'colTaxID
        '
        Me.colTaxID.HeaderText = "Tax ID"
        Me.colTaxID.Name = "colTaxID"
        Me.colTaxID.ReadOnly = True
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
        Me.txtWorkEmail.Location = New System.Drawing.Point(698, 108)
        Me.txtWorkEmail.Name = "txtWorkEmail"
        Me.txtWorkEmail.Size = New System.Drawing.Size(151, 20)
        Me.txtWorkEmail.StyleController = Me.LayoutControlProvider
        Me.txtWorkEmail.TabIndex = 18
        '
        'txtHomeEmail
        '
        Me.txtHomeEmail.EnterMoveNextControl = True
        Me.txtHomeEmail.Location = New System.Drawing.Point(698, 84)
        Me.txtHomeEmail.Name = "txtHomeEmail"
        Me.txtHomeEmail.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegExpMaskManager))
        Me.txtHomeEmail.Properties.MaskSettings.Set("MaskManagerSignature", "isOptimistic=False")
        Me.txtHomeEmail.Properties.MaskSettings.Set("mask", "(\w|[.\-])+@(\w|[\-]+.)*(\w|[\-]){2,63}.[a-zA-Z]{2,4}")
        Me.txtHomeEmail.Size = New System.Drawing.Size(151, 20)
        Me.txtHomeEmail.StyleController = Me.LayoutControlProvider
        Me.txtHomeEmail.TabIndex = 17
        '
        'txtMobile
        '
        Me.txtMobile.EnterMoveNextControl = True
        Me.txtMobile.Location = New System.Drawing.Point(431, 108)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtMobile.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtMobile.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtMobile.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtMobile.Properties.UseMaskAsDisplayFormat = True
        Me.txtMobile.Size = New System.Drawing.Size(163, 20)
        Me.txtMobile.StyleController = Me.LayoutControlProvider
        Me.txtMobile.TabIndex = 16
        '
        'txtFax
        '
        Me.txtFax.EnterMoveNextControl = True
        Me.txtFax.Location = New System.Drawing.Point(112, 108)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtFax.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtFax.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtFax.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtFax.Properties.UseMaskAsDisplayFormat = True
        Me.txtFax.Size = New System.Drawing.Size(215, 20)
        Me.txtFax.StyleController = Me.LayoutControlProvider
        Me.txtFax.TabIndex = 15
        '
        'txtExtension
        '
        Me.txtExtension.EnterMoveNextControl = True
        Me.txtExtension.Location = New System.Drawing.Point(431, 84)
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(163, 20)
        Me.txtExtension.StyleController = Me.LayoutControlProvider
        Me.txtExtension.TabIndex = 14
        '
        'txtPhone
        '
        Me.txtPhone.EnterMoveNextControl = True
        Me.txtPhone.Location = New System.Drawing.Point(112, 84)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtPhone.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtPhone.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtPhone.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtPhone.Properties.UseMaskAsDisplayFormat = True
        Me.txtPhone.Size = New System.Drawing.Size(215, 20)
        Me.txtPhone.StyleController = Me.LayoutControlProvider
        Me.txtPhone.TabIndex = 13
        '
        'txtZip
        '
        Me.txtZip.EnterMoveNextControl = True
        Me.txtZip.Location = New System.Drawing.Point(112, 60)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Properties.AdvancedModeOptions.AutoCompleteMode = DevExpress.XtraEditors.TextEditAutoCompleteMode.Suggest
        Me.txtZip.Properties.AdvancedModeOptions.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtZip.Properties.MaxLength = 10
        Me.txtZip.Properties.UseMaskAsDisplayFormat = True
        Me.txtZip.Size = New System.Drawing.Size(215, 20)
        Me.txtZip.StyleController = Me.LayoutControlProvider
        Me.txtZip.TabIndex = 12
        '
        'txtState
        '
        Me.txtState.EnterMoveNextControl = True
        Me.txtState.Location = New System.Drawing.Point(799, 60)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(50, 20)
        Me.txtState.StyleController = Me.LayoutControlProvider
        Me.txtState.TabIndex = 11
        '
        'txtCity
        '
        Me.txtCity.EnterMoveNextControl = True
        Me.txtCity.Location = New System.Drawing.Point(431, 60)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(264, 20)
        Me.txtCity.StyleController = Me.LayoutControlProvider
        Me.txtCity.TabIndex = 10
        '
        'txtAddress2
        '
        Me.txtAddress2.EnterMoveNextControl = True
        Me.txtAddress2.Location = New System.Drawing.Point(431, 36)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(418, 20)
        Me.txtAddress2.StyleController = Me.LayoutControlProvider
        Me.txtAddress2.TabIndex = 9
        '
        'txtAddress1
        '
        Me.txtAddress1.EnterMoveNextControl = True
        Me.txtAddress1.Location = New System.Drawing.Point(112, 36)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(215, 20)
        Me.txtAddress1.StyleController = Me.LayoutControlProvider
        Me.txtAddress1.TabIndex = 8
        '
        'txtFullName
        '
        Me.txtFullName.EnterMoveNextControl = True
        Me.txtFullName.Location = New System.Drawing.Point(112, 12)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(737, 20)
        Me.txtFullName.StyleController = Me.LayoutControlProvider
        Me.txtFullName.TabIndex = 4
        '
        'txtTaxonomy
        '
        Me.txtTaxonomy.EnterMoveNextControl = True
        Me.txtTaxonomy.Location = New System.Drawing.Point(606, 188)
        Me.txtTaxonomy.Name = "txtTaxonomy"
        Me.txtTaxonomy.Properties.MaxLength = 10
        Me.txtTaxonomy.Size = New System.Drawing.Size(231, 20)
        Me.txtTaxonomy.StyleController = Me.LayoutControlProvider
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
        Me.txtNPI.Size = New System.Drawing.Size(378, 20)
        Me.txtNPI.StyleController = Me.LayoutControlProvider
        Me.txtNPI.TabIndex = 22
        '
        'txtID1
        '
        Me.txtID1.EnterMoveNextControl = True
        Me.txtID1.Location = New System.Drawing.Point(606, 212)
        Me.txtID1.Name = "txtID1"
        Me.txtID1.Size = New System.Drawing.Size(231, 20)
        Me.txtID1.StyleController = Me.LayoutControlProvider
        Me.txtID1.TabIndex = 23
        '
        'txtID2
        '
        Me.txtID2.EnterMoveNextControl = True
        Me.txtID2.Location = New System.Drawing.Point(606, 236)
        Me.txtID2.Name = "txtID2"
        Me.txtID2.Size = New System.Drawing.Size(231, 20)
        Me.txtID2.StyleController = Me.LayoutControlProvider
        Me.txtID2.TabIndex = 24
        '
        'cmdExCancel
        '
        Me.cmdExCancel.Location = New System.Drawing.Point(444, 506)
        Me.cmdExCancel.Name = "cmdExCancel"
        Me.cmdExCancel.Size = New System.Drawing.Size(198, 22)
        Me.cmdExCancel.StyleController = Me.LayoutControlProvider
        Me.cmdExCancel.TabIndex = 34
        Me.cmdExCancel.Text = "&Cancel"
        '
        'cmdExOK
        '
        Me.cmdExOK.Location = New System.Drawing.Point(646, 506)
        Me.cmdExOK.Name = "cmdExOK"
        Me.cmdExOK.Size = New System.Drawing.Size(179, 22)
        Me.cmdExOK.StyleController = Me.LayoutControlProvider
        Me.cmdExOK.TabIndex = 35
        Me.cmdExOK.Text = "&OK"
        '
        'txtSSN
        '
        Me.txtSSN.EnterMoveNextControl = True
        Me.txtSSN.Location = New System.Drawing.Point(364, 164)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Properties.DisplayFormat.FormatString = "d"
        Me.txtSSN.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtSSN.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtSSN.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtSSN.Properties.MaskSettings.Set("mask", "000-00-0000")
        Me.txtSSN.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtSSN.Properties.UseMaskAsDisplayFormat = True
        Me.txtSSN.Size = New System.Drawing.Size(138, 20)
        Me.txtSSN.StyleController = Me.LayoutControlProvider
        Me.txtSSN.TabIndex = 40
        '
        'txtTaxID
        '
        Me.txtTaxID.EnterMoveNextControl = True
        Me.txtTaxID.Location = New System.Drawing.Point(606, 164)
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.Size = New System.Drawing.Size(231, 20)
        Me.txtTaxID.StyleController = Me.LayoutControlProvider
        Me.txtTaxID.TabIndex = 41
        '
        'txtExSSN
        '
        Me.txtExSSN.EnterMoveNextControl = True
        Me.txtExSSN.Location = New System.Drawing.Point(544, 410)
        Me.txtExSSN.Name = "txtExSSN"
        Me.txtExSSN.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtExSSN.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtExSSN.Properties.MaskSettings.Set("mask", "000-00-0000")
        Me.txtExSSN.Properties.UseMaskAsDisplayFormat = True
        Me.txtExSSN.Size = New System.Drawing.Size(98, 20)
        Me.txtExSSN.StyleController = Me.LayoutControlProvider
        Me.txtExSSN.TabIndex = 40
        '
        'txtExTaxID
        '
        Me.txtExTaxID.EnterMoveNextControl = True
        Me.txtExTaxID.Location = New System.Drawing.Point(746, 410)
        Me.txtExTaxID.Name = "txtExTaxID"
        Me.txtExTaxID.Size = New System.Drawing.Size(79, 20)
        Me.txtExTaxID.StyleController = Me.LayoutControlProvider
        Me.txtExTaxID.TabIndex = 41
        '
        'cboExUseTaxID
        '
        Me.cboExUseTaxID.EditValue = "SSN"
        Me.cboExUseTaxID.EnterMoveNextControl = True
        Me.cboExUseTaxID.Location = New System.Drawing.Point(544, 386)
        Me.cboExUseTaxID.Name = "cboExUseTaxID"
        Me.cboExUseTaxID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboExUseTaxID.Properties.Items.AddRange(New Object() {"SSN", "Tax ID"})
        Me.cboExUseTaxID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboExUseTaxID.Size = New System.Drawing.Size(281, 20)
        Me.cboExUseTaxID.StyleController = Me.LayoutControlProvider
        Me.cboExUseTaxID.TabIndex = 43
        '
        'cboUseTaxID
        '
        Me.cboUseTaxID.EditValue = "SSN"
        Me.cboUseTaxID.EnterMoveNextControl = True
        Me.cboUseTaxID.Location = New System.Drawing.Point(124, 164)
        Me.cboUseTaxID.Name = "cboUseTaxID"
        Me.cboUseTaxID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboUseTaxID.Properties.Items.AddRange(New Object() {"SSN", "Tax ID"})
        Me.cboUseTaxID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboUseTaxID.Size = New System.Drawing.Size(136, 20)
        Me.cboUseTaxID.StyleController = Me.LayoutControlProvider
        Me.cboUseTaxID.TabIndex = 43
        '
        'txtPayToPhone
        '
        Me.txtPayToPhone.EnterMoveNextControl = True
        Me.txtPayToPhone.Location = New System.Drawing.Point(124, 660)
        Me.txtPayToPhone.Name = "txtPayToPhone"
        Me.txtPayToPhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtPayToPhone.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtPayToPhone.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtPayToPhone.Size = New System.Drawing.Size(206, 20)
        Me.txtPayToPhone.StyleController = Me.LayoutControlProvider
        Me.txtPayToPhone.TabIndex = 13
        '
        'txtPayToFax
        '
        Me.txtPayToFax.EnterMoveNextControl = True
        Me.txtPayToFax.Location = New System.Drawing.Point(434, 660)
        Me.txtPayToFax.Name = "txtPayToFax"
        Me.txtPayToFax.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtPayToFax.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtPayToFax.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtPayToFax.Size = New System.Drawing.Size(403, 20)
        Me.txtPayToFax.StyleController = Me.LayoutControlProvider
        Me.txtPayToFax.TabIndex = 15
        '
        'txtPayToAddress1
        '
        Me.txtPayToAddress1.EnterMoveNextControl = True
        Me.txtPayToAddress1.Location = New System.Drawing.Point(124, 612)
        Me.txtPayToAddress1.Name = "txtPayToAddress1"
        Me.txtPayToAddress1.Size = New System.Drawing.Size(206, 20)
        Me.txtPayToAddress1.StyleController = Me.LayoutControlProvider
        Me.txtPayToAddress1.TabIndex = 8
        '
        'txtPayToAddress2
        '
        Me.txtPayToAddress2.EnterMoveNextControl = True
        Me.txtPayToAddress2.Location = New System.Drawing.Point(434, 612)
        Me.txtPayToAddress2.Name = "txtPayToAddress2"
        Me.txtPayToAddress2.Size = New System.Drawing.Size(403, 20)
        Me.txtPayToAddress2.StyleController = Me.LayoutControlProvider
        Me.txtPayToAddress2.TabIndex = 9
        '
        'txtPayToZip
        '
        Me.txtPayToZip.EnterMoveNextControl = True
        Me.txtPayToZip.Location = New System.Drawing.Point(124, 636)
        Me.txtPayToZip.Name = "txtPayToZip"
        Me.txtPayToZip.Properties.AdvancedModeOptions.AutoCompleteMode = DevExpress.XtraEditors.TextEditAutoCompleteMode.Suggest
        Me.txtPayToZip.Properties.AdvancedModeOptions.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPayToZip.Properties.UseMaskAsDisplayFormat = True
        Me.txtPayToZip.Size = New System.Drawing.Size(206, 20)
        Me.txtPayToZip.StyleController = Me.LayoutControlProvider
        Me.txtPayToZip.TabIndex = 12
        '
        'txtPayToCity
        '
        Me.txtPayToCity.EnterMoveNextControl = True
        Me.txtPayToCity.Location = New System.Drawing.Point(434, 636)
        Me.txtPayToCity.Name = "txtPayToCity"
        Me.txtPayToCity.Size = New System.Drawing.Size(249, 20)
        Me.txtPayToCity.StyleController = Me.LayoutControlProvider
        Me.txtPayToCity.TabIndex = 10
        '
        'txtPayToState
        '
        Me.txtPayToState.EnterMoveNextControl = True
        Me.txtPayToState.Location = New System.Drawing.Point(787, 636)
        Me.txtPayToState.Name = "txtPayToState"
        Me.txtPayToState.Size = New System.Drawing.Size(50, 20)
        Me.txtPayToState.StyleController = Me.LayoutControlProvider
        Me.txtPayToState.TabIndex = 11
        '
        'txtExtra1
        '
        Me.txtExtra1.Location = New System.Drawing.Point(124, 684)
        Me.txtExtra1.Name = "txtExtra1"
        Me.txtExtra1.Size = New System.Drawing.Size(206, 20)
        Me.txtExtra1.StyleController = Me.LayoutControlProvider
        Me.txtExtra1.TabIndex = 44
        '
        'txtExtra2
        '
        Me.txtExtra2.Location = New System.Drawing.Point(434, 684)
        Me.txtExtra2.Name = "txtExtra2"
        Me.txtExtra2.Size = New System.Drawing.Size(177, 20)
        Me.txtExtra2.StyleController = Me.LayoutControlProvider
        Me.txtExtra2.TabIndex = 45
        '
        'txtExtra3
        '
        Me.txtExtra3.Location = New System.Drawing.Point(715, 684)
        Me.txtExtra3.Name = "txtExtra3"
        Me.txtExtra3.Size = New System.Drawing.Size(122, 20)
        Me.txtExtra3.StyleController = Me.LayoutControlProvider
        Me.txtExtra3.TabIndex = 46
        '
        'txtPayToName
        '
        Me.txtPayToName.Location = New System.Drawing.Point(124, 588)
        Me.txtPayToName.Name = "txtPayToName"
        Me.txtPayToName.Size = New System.Drawing.Size(713, 20)
        Me.txtPayToName.StyleController = Me.LayoutControlProvider
        Me.txtPayToName.TabIndex = 47
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPhone, Me.lciExtension, Me.lciFax, Me.lcgIDExceptions, Me.lciHomeEmail, Me.lcgDefaultIDs, Me.lciMobile, Me.lciWorkEmail, Me.lciFullTitle, Me.lciAddress1, Me.lciAddress2, Me.lciZip, Me.lciCity, Me.lciState, Me.lcgPracticePayTo})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(861, 847)
        Me.Root.TextVisible = False
        '
        'lciPhone
        '
        Me.lciPhone.Control = Me.txtPhone
        Me.lciPhone.Location = New System.Drawing.Point(0, 72)
        Me.lciPhone.Name = "lciPhone"
        Me.lciPhone.Size = New System.Drawing.Size(319, 24)
        Me.lciPhone.Text = "Phone"
        Me.lciPhone.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExtension
        '
        Me.lciExtension.Control = Me.txtExtension
        Me.lciExtension.Location = New System.Drawing.Point(319, 72)
        Me.lciExtension.Name = "lciExtension"
        Me.lciExtension.Size = New System.Drawing.Size(267, 24)
        Me.lciExtension.Text = "Extension"
        Me.lciExtension.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciFax
        '
        Me.lciFax.Control = Me.txtFax
        Me.lciFax.Location = New System.Drawing.Point(0, 96)
        Me.lciFax.Name = "lciFax"
        Me.lciFax.Size = New System.Drawing.Size(319, 24)
        Me.lciFax.Text = "Fax"
        Me.lciFax.TextSize = New System.Drawing.Size(96, 13)
        '
        'lcgIDExceptions
        '
        Me.lcgIDExceptions.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add ID", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Copy ID", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit ID", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete ID", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgIDExceptions.ExpandOnDoubleClick = True
        Me.lcgIDExceptions.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.lcgIDExceptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciIDExceptions, Me.lcgExceptionDetails})
        Me.lcgIDExceptions.Location = New System.Drawing.Point(0, 260)
        Me.lcgIDExceptions.Name = "lcgIDExceptions"
        Me.lcgIDExceptions.Size = New System.Drawing.Size(841, 284)
        Me.lcgIDExceptions.Text = "ID Exceptions"
        '
        'lciIDExceptions
        '
        Me.lciIDExceptions.Control = Me.flxIDExceptions
        Me.lciIDExceptions.Location = New System.Drawing.Point(0, 0)
        Me.lciIDExceptions.MinSize = New System.Drawing.Size(104, 200)
        Me.lciIDExceptions.Name = "lciIDExceptions"
        Me.lciIDExceptions.Size = New System.Drawing.Size(408, 238)
        Me.lciIDExceptions.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciIDExceptions.Text = "IDs"
        Me.lciIDExceptions.TextVisible = False
        '
        'lcgExceptionDetails
        '
        Me.lcgExceptionDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciExceptionInsuranceCompany, Me.lciExceptionInsuranceCategory, Me.lciExceptionNPI, Me.lciExceptionTaxonomy, Me.lciExceptionID1, Me.lciExceptionID2, Me.lciExCancel, Me.lciExOK, Me.lciExQ1, Me.lciExQ2, Me.lciExUseTaxID, Me.lciExSSN, Me.lciExTaxID})
        Me.lcgExceptionDetails.Location = New System.Drawing.Point(408, 0)
        Me.lcgExceptionDetails.Name = "lcgExceptionDetails"
        Me.lcgExceptionDetails.Size = New System.Drawing.Size(409, 238)
        Me.lcgExceptionDetails.Text = "Exception Details"
        Me.lcgExceptionDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciExceptionInsuranceCompany
        '
        Me.lciExceptionInsuranceCompany.Control = Me.sluExInsurance
        Me.lciExceptionInsuranceCompany.Location = New System.Drawing.Point(0, 0)
        Me.lciExceptionInsuranceCompany.Name = "lciExceptionInsuranceCompany"
        Me.lciExceptionInsuranceCompany.Size = New System.Drawing.Size(385, 24)
        Me.lciExceptionInsuranceCompany.Text = "Insurance Company"
        Me.lciExceptionInsuranceCompany.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExceptionInsuranceCategory
        '
        Me.lciExceptionInsuranceCategory.Control = Me.sluExInsuranceCategory
        Me.lciExceptionInsuranceCategory.Location = New System.Drawing.Point(0, 24)
        Me.lciExceptionInsuranceCategory.Name = "lciExceptionInsuranceCategory"
        Me.lciExceptionInsuranceCategory.Size = New System.Drawing.Size(385, 24)
        Me.lciExceptionInsuranceCategory.Text = "Insurance Category"
        Me.lciExceptionInsuranceCategory.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExceptionNPI
        '
        Me.lciExceptionNPI.Control = Me.txtEXNPI
        Me.lciExceptionNPI.Location = New System.Drawing.Point(0, 96)
        Me.lciExceptionNPI.Name = "lciExceptionNPI"
        Me.lciExceptionNPI.Size = New System.Drawing.Size(202, 24)
        Me.lciExceptionNPI.Text = "National Provider ID"
        Me.lciExceptionNPI.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExceptionTaxonomy
        '
        Me.lciExceptionTaxonomy.Control = Me.txtExTaxonomy
        Me.lciExceptionTaxonomy.Location = New System.Drawing.Point(202, 96)
        Me.lciExceptionTaxonomy.Name = "lciExceptionTaxonomy"
        Me.lciExceptionTaxonomy.Size = New System.Drawing.Size(183, 24)
        Me.lciExceptionTaxonomy.Text = "Taxonomy"
        Me.lciExceptionTaxonomy.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExceptionID1
        '
        Me.lciExceptionID1.Control = Me.txtExID1
        Me.lciExceptionID1.Location = New System.Drawing.Point(202, 120)
        Me.lciExceptionID1.Name = "lciExceptionID1"
        Me.lciExceptionID1.Size = New System.Drawing.Size(183, 24)
        Me.lciExceptionID1.Text = "ID 1"
        Me.lciExceptionID1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExceptionID2
        '
        Me.lciExceptionID2.Control = Me.txtExID2
        Me.lciExceptionID2.Location = New System.Drawing.Point(202, 144)
        Me.lciExceptionID2.Name = "lciExceptionID2"
        Me.lciExceptionID2.Size = New System.Drawing.Size(183, 24)
        Me.lciExceptionID2.Text = "ID 2"
        Me.lciExceptionID2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExCancel
        '
        Me.lciExCancel.Control = Me.cmdExCancel
        Me.lciExCancel.Location = New System.Drawing.Point(0, 168)
        Me.lciExCancel.Name = "lciExCancel"
        Me.lciExCancel.Size = New System.Drawing.Size(202, 26)
        Me.lciExCancel.TextVisible = False
        '
        'lciExOK
        '
        Me.lciExOK.Control = Me.cmdExOK
        Me.lciExOK.Location = New System.Drawing.Point(202, 168)
        Me.lciExOK.Name = "lciExOK"
        Me.lciExOK.Size = New System.Drawing.Size(183, 26)
        Me.lciExOK.TextVisible = False
        '
        'lciExQ1
        '
        Me.lciExQ1.Control = Me.lupExQ1
        Me.lciExQ1.Location = New System.Drawing.Point(0, 120)
        Me.lciExQ1.Name = "lciExQ1"
        Me.lciExQ1.Size = New System.Drawing.Size(202, 24)
        Me.lciExQ1.Text = "Qualifier 1"
        Me.lciExQ1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExQ2
        '
        Me.lciExQ2.Control = Me.lupExQ2
        Me.lciExQ2.Location = New System.Drawing.Point(0, 144)
        Me.lciExQ2.Name = "lciExQ2"
        Me.lciExQ2.Size = New System.Drawing.Size(202, 24)
        Me.lciExQ2.Text = "Qualifier 2"
        Me.lciExQ2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExUseTaxID
        '
        Me.lciExUseTaxID.Control = Me.cboExUseTaxID
        Me.lciExUseTaxID.Location = New System.Drawing.Point(0, 48)
        Me.lciExUseTaxID.Name = "lciExUseTaxID"
        Me.lciExUseTaxID.Size = New System.Drawing.Size(385, 24)
        Me.lciExUseTaxID.Text = "Use SSN or Tax ID"
        Me.lciExUseTaxID.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExSSN
        '
        Me.lciExSSN.Control = Me.txtExSSN
        Me.lciExSSN.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciExSSN.CustomizationFormText = "SSN"
        Me.lciExSSN.Location = New System.Drawing.Point(0, 72)
        Me.lciExSSN.Name = "lciExSSN"
        Me.lciExSSN.Size = New System.Drawing.Size(202, 24)
        Me.lciExSSN.Text = "SSN"
        Me.lciExSSN.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExTaxID
        '
        Me.lciExTaxID.Control = Me.txtExTaxID
        Me.lciExTaxID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciExTaxID.CustomizationFormText = "Tax ID"
        Me.lciExTaxID.Location = New System.Drawing.Point(202, 72)
        Me.lciExTaxID.Name = "lciExTaxID"
        Me.lciExTaxID.Size = New System.Drawing.Size(183, 24)
        Me.lciExTaxID.Text = "Tax ID"
        Me.lciExTaxID.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciHomeEmail
        '
        Me.lciHomeEmail.Control = Me.txtHomeEmail
        Me.lciHomeEmail.Location = New System.Drawing.Point(586, 72)
        Me.lciHomeEmail.Name = "lciHomeEmail"
        Me.lciHomeEmail.Size = New System.Drawing.Size(255, 24)
        Me.lciHomeEmail.Text = "Home Email"
        Me.lciHomeEmail.TextSize = New System.Drawing.Size(96, 13)
        '
        'lcgDefaultIDs
        '
        Me.lcgDefaultIDs.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciNPI, Me.lciID2, Me.lciID1, Me.lciTaxonomy, Me.lciQ1, Me.lciQ2, Me.lciSSN, Me.lciTaxID, Me.lciExUseTaxID1})
        Me.lcgDefaultIDs.Location = New System.Drawing.Point(0, 120)
        Me.lcgDefaultIDs.Name = "lcgDefaultIDs"
        Me.lcgDefaultIDs.Size = New System.Drawing.Size(841, 140)
        Me.lcgDefaultIDs.Text = "Default IDs"
        '
        'lciNPI
        '
        Me.lciNPI.Control = Me.txtNPI
        Me.lciNPI.Location = New System.Drawing.Point(0, 24)
        Me.lciNPI.Name = "lciNPI"
        Me.lciNPI.Size = New System.Drawing.Size(482, 24)
        Me.lciNPI.Text = "NPI"
        Me.lciNPI.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciID2
        '
        Me.lciID2.Control = Me.txtID2
        Me.lciID2.Location = New System.Drawing.Point(482, 72)
        Me.lciID2.Name = "lciID2"
        Me.lciID2.Size = New System.Drawing.Size(335, 24)
        Me.lciID2.Text = "ID2"
        Me.lciID2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciID1
        '
        Me.lciID1.Control = Me.txtID1
        Me.lciID1.Location = New System.Drawing.Point(482, 48)
        Me.lciID1.Name = "lciID1"
        Me.lciID1.Size = New System.Drawing.Size(335, 24)
        Me.lciID1.Text = "ID1"
        Me.lciID1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciTaxonomy
        '
        Me.lciTaxonomy.Control = Me.txtTaxonomy
        Me.lciTaxonomy.Location = New System.Drawing.Point(482, 24)
        Me.lciTaxonomy.Name = "lciTaxonomy"
        Me.lciTaxonomy.Size = New System.Drawing.Size(335, 24)
        Me.lciTaxonomy.Text = "Taxonomy"
        Me.lciTaxonomy.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciQ1
        '
        Me.lciQ1.Control = Me.lupQualifier1
        Me.lciQ1.Location = New System.Drawing.Point(0, 48)
        Me.lciQ1.Name = "lciQ1"
        Me.lciQ1.Size = New System.Drawing.Size(482, 24)
        Me.lciQ1.Text = "Qualifier 1"
        Me.lciQ1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciQ2
        '
        Me.lciQ2.Control = Me.lupQualifier2
        Me.lciQ2.Location = New System.Drawing.Point(0, 72)
        Me.lciQ2.Name = "lciQ2"
        Me.lciQ2.Size = New System.Drawing.Size(482, 24)
        Me.lciQ2.Text = "Qualifier 2"
        Me.lciQ2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciSSN
        '
        Me.lciSSN.Control = Me.txtSSN
        Me.lciSSN.Location = New System.Drawing.Point(240, 0)
        Me.lciSSN.Name = "lciSSN"
        Me.lciSSN.Size = New System.Drawing.Size(242, 24)
        Me.lciSSN.Text = "SSN"
        Me.lciSSN.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciTaxID
        '
        Me.lciTaxID.Control = Me.txtTaxID
        Me.lciTaxID.Location = New System.Drawing.Point(482, 0)
        Me.lciTaxID.Name = "lciTaxID"
        Me.lciTaxID.Size = New System.Drawing.Size(335, 24)
        Me.lciTaxID.Text = "Tax ID"
        Me.lciTaxID.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExUseTaxID1
        '
        Me.lciExUseTaxID1.Control = Me.cboUseTaxID
        Me.lciExUseTaxID1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciExUseTaxID1.CustomizationFormText = "Use SSN or Tax ID"
        Me.lciExUseTaxID1.Location = New System.Drawing.Point(0, 0)
        Me.lciExUseTaxID1.Name = "lciExUseTaxID1"
        Me.lciExUseTaxID1.Size = New System.Drawing.Size(240, 24)
        Me.lciExUseTaxID1.Text = "Use SSN or Tax ID"
        Me.lciExUseTaxID1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciMobile
        '
        Me.lciMobile.Control = Me.txtMobile
        Me.lciMobile.Location = New System.Drawing.Point(319, 96)
        Me.lciMobile.Name = "lciMobile"
        Me.lciMobile.Size = New System.Drawing.Size(267, 24)
        Me.lciMobile.Text = "Mobile"
        Me.lciMobile.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciWorkEmail
        '
        Me.lciWorkEmail.Control = Me.txtWorkEmail
        Me.lciWorkEmail.Location = New System.Drawing.Point(586, 96)
        Me.lciWorkEmail.Name = "lciWorkEmail"
        Me.lciWorkEmail.Size = New System.Drawing.Size(255, 24)
        Me.lciWorkEmail.Text = "Work Email"
        Me.lciWorkEmail.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciFullTitle
        '
        Me.lciFullTitle.Control = Me.txtFullName
        Me.lciFullTitle.Location = New System.Drawing.Point(0, 0)
        Me.lciFullTitle.Name = "lciFullTitle"
        Me.lciFullTitle.Size = New System.Drawing.Size(841, 24)
        Me.lciFullTitle.Text = "Practice Name"
        Me.lciFullTitle.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciAddress1
        '
        Me.lciAddress1.Control = Me.txtAddress1
        Me.lciAddress1.Location = New System.Drawing.Point(0, 24)
        Me.lciAddress1.Name = "lciAddress1"
        Me.lciAddress1.Size = New System.Drawing.Size(319, 24)
        Me.lciAddress1.Text = "Address 1"
        Me.lciAddress1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciAddress2
        '
        Me.lciAddress2.Control = Me.txtAddress2
        Me.lciAddress2.Location = New System.Drawing.Point(319, 24)
        Me.lciAddress2.Name = "lciAddress2"
        Me.lciAddress2.Size = New System.Drawing.Size(522, 24)
        Me.lciAddress2.Text = "Address 2"
        Me.lciAddress2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciZip
        '
        Me.lciZip.Control = Me.txtZip
        Me.lciZip.Location = New System.Drawing.Point(0, 48)
        Me.lciZip.Name = "lciZip"
        Me.lciZip.Size = New System.Drawing.Size(319, 24)
        Me.lciZip.Text = "Zip"
        Me.lciZip.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciCity
        '
        Me.lciCity.Control = Me.txtCity
        Me.lciCity.Location = New System.Drawing.Point(319, 48)
        Me.lciCity.Name = "lciCity"
        Me.lciCity.Size = New System.Drawing.Size(368, 24)
        Me.lciCity.Text = "City"
        Me.lciCity.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciState
        '
        Me.lciState.Control = Me.txtState
        Me.lciState.Location = New System.Drawing.Point(687, 48)
        Me.lciState.Name = "lciState"
        Me.lciState.Size = New System.Drawing.Size(154, 24)
        Me.lciState.Text = "State"
        Me.lciState.TextSize = New System.Drawing.Size(96, 13)
        '
        'lcgPracticePayTo
        '
        Me.lcgPracticePayTo.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPayToPhone, Me.lciPayToAddress1, Me.lciPayToAddress2, Me.lciPayToZip, Me.lciPayToCity, Me.lciPayToState, Me.lciPayToFax, Me.lciExtra1, Me.lciExtra2, Me.lciExtra3, Me.lciPayToName})
        Me.lcgPracticePayTo.Location = New System.Drawing.Point(0, 544)
        Me.lcgPracticePayTo.Name = "lcgPracticePayTo"
        Me.lcgPracticePayTo.Size = New System.Drawing.Size(841, 283)
        Me.lcgPracticePayTo.Text = "Practice Pay To"
        '
        'lciPayToPhone
        '
        Me.lciPayToPhone.Control = Me.txtPayToPhone
        Me.lciPayToPhone.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPayToPhone.CustomizationFormText = "Phone"
        Me.lciPayToPhone.Location = New System.Drawing.Point(0, 72)
        Me.lciPayToPhone.Name = "lciPayToPhone"
        Me.lciPayToPhone.Size = New System.Drawing.Size(310, 24)
        Me.lciPayToPhone.Text = "Phone"
        Me.lciPayToPhone.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciPayToAddress1
        '
        Me.lciPayToAddress1.Control = Me.txtPayToAddress1
        Me.lciPayToAddress1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPayToAddress1.CustomizationFormText = "Address 1"
        Me.lciPayToAddress1.Location = New System.Drawing.Point(0, 24)
        Me.lciPayToAddress1.Name = "lciPayToAddress1"
        Me.lciPayToAddress1.Size = New System.Drawing.Size(310, 24)
        Me.lciPayToAddress1.Text = "Address 1"
        Me.lciPayToAddress1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciPayToAddress2
        '
        Me.lciPayToAddress2.Control = Me.txtPayToAddress2
        Me.lciPayToAddress2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPayToAddress2.CustomizationFormText = "Address 2"
        Me.lciPayToAddress2.Location = New System.Drawing.Point(310, 24)
        Me.lciPayToAddress2.Name = "lciPayToAddress2"
        Me.lciPayToAddress2.Size = New System.Drawing.Size(507, 24)
        Me.lciPayToAddress2.Text = "Address 2"
        Me.lciPayToAddress2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciPayToZip
        '
        Me.lciPayToZip.Control = Me.txtPayToZip
        Me.lciPayToZip.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPayToZip.CustomizationFormText = "Zip"
        Me.lciPayToZip.Location = New System.Drawing.Point(0, 48)
        Me.lciPayToZip.Name = "lciPayToZip"
        Me.lciPayToZip.Size = New System.Drawing.Size(310, 24)
        Me.lciPayToZip.Text = "Zip"
        Me.lciPayToZip.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciPayToCity
        '
        Me.lciPayToCity.Control = Me.txtPayToCity
        Me.lciPayToCity.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPayToCity.CustomizationFormText = "City"
        Me.lciPayToCity.Location = New System.Drawing.Point(310, 48)
        Me.lciPayToCity.Name = "lciPayToCity"
        Me.lciPayToCity.Size = New System.Drawing.Size(353, 24)
        Me.lciPayToCity.Text = "City"
        Me.lciPayToCity.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciPayToState
        '
        Me.lciPayToState.Control = Me.txtPayToState
        Me.lciPayToState.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPayToState.CustomizationFormText = "State"
        Me.lciPayToState.Location = New System.Drawing.Point(663, 48)
        Me.lciPayToState.Name = "lciPayToState"
        Me.lciPayToState.Size = New System.Drawing.Size(154, 24)
        Me.lciPayToState.Text = "State"
        Me.lciPayToState.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciPayToFax
        '
        Me.lciPayToFax.Control = Me.txtPayToFax
        Me.lciPayToFax.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPayToFax.CustomizationFormText = "Fax"
        Me.lciPayToFax.Location = New System.Drawing.Point(310, 72)
        Me.lciPayToFax.Name = "lciPayToFax"
        Me.lciPayToFax.Size = New System.Drawing.Size(507, 24)
        Me.lciPayToFax.Text = "Fax"
        Me.lciPayToFax.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExtra1
        '
        Me.lciExtra1.Control = Me.txtExtra1
        Me.lciExtra1.Location = New System.Drawing.Point(0, 96)
        Me.lciExtra1.Name = "lciExtra1"
        Me.lciExtra1.Size = New System.Drawing.Size(310, 143)
        Me.lciExtra1.Text = "Extra 1"
        Me.lciExtra1.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExtra2
        '
        Me.lciExtra2.Control = Me.txtExtra2
        Me.lciExtra2.Location = New System.Drawing.Point(310, 96)
        Me.lciExtra2.Name = "lciExtra2"
        Me.lciExtra2.Size = New System.Drawing.Size(281, 143)
        Me.lciExtra2.Text = "Extra 2"
        Me.lciExtra2.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciExtra3
        '
        Me.lciExtra3.Control = Me.txtExtra3
        Me.lciExtra3.Location = New System.Drawing.Point(591, 96)
        Me.lciExtra3.Name = "lciExtra3"
        Me.lciExtra3.Size = New System.Drawing.Size(226, 143)
        Me.lciExtra3.Text = "Extra 3"
        Me.lciExtra3.TextSize = New System.Drawing.Size(96, 13)
        '
        'lciPayToName
        '
        Me.lciPayToName.Control = Me.txtPayToName
        Me.lciPayToName.Location = New System.Drawing.Point(0, 0)
        Me.lciPayToName.Name = "lciPayToName"
        Me.lciPayToName.Size = New System.Drawing.Size(817, 24)
        Me.lciPayToName.Text = "Pay To Name"
        Me.lciPayToName.TextSize = New System.Drawing.Size(96, 13)
        '
        'tbrProvider
        '
        Me.tbrProvider.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdLayout, Me.cmdMagicFill, Me.cmdSave})
        Me.tbrProvider.Location = New System.Drawing.Point(0, 0)
        Me.tbrProvider.Name = "tbrProvider"
        Me.tbrProvider.Size = New System.Drawing.Size(861, 25)
        Me.tbrProvider.TabIndex = 6
        Me.tbrProvider.Text = "ToolStrip1"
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
        Me.cmdSave.Size = New System.Drawing.Size(106, 22)
        Me.cmdSave.Text = "&Save and Close"
        '
        'cmdMagicFill
        '
        Me.cmdMagicFill.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdMagicFill.Enabled = False
        Me.cmdMagicFill.Image = My.Resources.Resources.magic
        Me.cmdMagicFill.Name = "cmdMagicFill"
        Me.cmdMagicFill.Size = New System.Drawing.Size(74, 22)
        Me.cmdMagicFill.Text = "Magic Fill"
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
        Me.splitNPISearch.Panel2.Controls.Add(Me.LayoutControlProvider)
        Me.splitNPISearch.Panel2.Text = "Panel2"
        Me.splitNPISearch.Size = New System.Drawing.Size(861, 853)
        Me.splitNPISearch.SplitterPosition = 455
        Me.splitNPISearch.TabIndex = 7
        '
        'LayoutControlNPISearch
        '
        Me.LayoutControlNPISearch.Controls.Add(Me.GridNPISearch)
        Me.LayoutControlNPISearch.Controls.Add(Me.cmdUseSelectedNPI)
        Me.LayoutControlNPISearch.Controls.Add(Me.cmdCancelNPI)
        Me.LayoutControlNPISearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlNPISearch.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlNPISearch.Name = "LayoutControlNPISearch"
        Me.LayoutControlNPISearch.Root = Me.LayoutControlGroup1
        Me.LayoutControlNPISearch.Size = New System.Drawing.Size(0, 0)
        Me.LayoutControlNPISearch.TabIndex = 0
        Me.LayoutControlNPISearch.Text = "LayoutControl1"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(861, 455)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'GridNPISearch
        '
        Me.GridNPISearch.Location = New System.Drawing.Point(12, 12)
        Me.GridNPISearch.MainView = Me.viewNPISearch
        Me.GridNPISearch.Name = "GridNPISearch"
        Me.GridNPISearch.Size = New System.Drawing.Size(837, 379)
        Me.GridNPISearch.TabIndex = 7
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
        Me.cmdUseSelectedNPI.Location = New System.Drawing.Point(12, 395)
        Me.cmdUseSelectedNPI.Name = "cmdUseSelectedNPI"
        Me.cmdUseSelectedNPI.Size = New System.Drawing.Size(837, 22)
        Me.cmdUseSelectedNPI.StyleController = Me.LayoutControlNPISearch
        Me.cmdUseSelectedNPI.TabIndex = 8
        Me.cmdUseSelectedNPI.Text = "Use This NPI"
        '
        'cmdCancelNPI
        '
        Me.cmdCancelNPI.Location = New System.Drawing.Point(12, 421)
        Me.cmdCancelNPI.Name = "cmdCancelNPI"
        Me.cmdCancelNPI.Size = New System.Drawing.Size(837, 22)
        Me.cmdCancelNPI.StyleController = Me.LayoutControlNPISearch
        Me.cmdCancelNPI.TabIndex = 9
        Me.cmdCancelNPI.Text = "Cancel"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.GridNPISearch
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(841, 383)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cmdUseSelectedNPI
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 383)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(841, 26)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cmdCancelNPI
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 409)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(841, 26)
        Me.LayoutControlItem3.TextVisible = False
        '
        'frmPractice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(861, 878)
        Me.Controls.Add(Me.splitNPISearch)
        Me.Controls.Add(Me.tbrProvider)
        Me.Name = "frmPractice"
        Me.Text = "Practice Data"
        CType(Me.LayoutControlProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlProvider.ResumeLayout(False)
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
        CType(Me.txtFullName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxonomy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNPI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboExUseTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUseTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayToPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayToFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayToAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayToAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayToZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayToCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayToState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExtra1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExtra2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExtra3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayToName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.lciExCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExQ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExQ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExUseTaxID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExTaxID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciHomeEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDefaultIDs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciID2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciID1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTaxonomy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTaxID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExUseTaxID1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWorkEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFullTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgPracticePayTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPayToPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPayToAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPayToAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPayToZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPayToCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPayToState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPayToFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExtra1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExtra2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExtra3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPayToName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrProvider.ResumeLayout(False)
        Me.tbrProvider.PerformLayout()
        CType(Me.splitNPISearch.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNPISearch.Panel1.ResumeLayout(False)
        CType(Me.splitNPISearch.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNPISearch.Panel2.ResumeLayout(False)
        CType(Me.splitNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNPISearch.ResumeLayout(False)
        CType(Me.LayoutControlNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlNPISearch.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewNPISearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
