Partial Class frmUpgradeLytec
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpgradeLytec))
        Me.lblReady = New DevExpress.XtraEditors.LabelControl()
        Me.lblWelcome = New System.Windows.Forms.Label()
        Me.tbrBottom = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdGetStarted = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdUpgrade = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSelectAll = New System.Windows.Forms.Button()
        Me.cmdSelectNone = New System.Windows.Forms.Button()
        Me.prgBar = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.ckAddresses = New System.Windows.Forms.CheckBox()
        Me.ckAppts = New System.Windows.Forms.CheckBox()
        Me.ckWarnings = New System.Windows.Forms.CheckBox()
        Me.ckInsurance = New System.Windows.Forms.CheckBox()
        Me.ckLocations = New System.Windows.Forms.CheckBox()
        Me.ckUsers = New System.Windows.Forms.CheckBox()
        Me.ckGuarantors = New System.Windows.Forms.CheckBox()
        Me.ckDiagnosis = New System.Windows.Forms.CheckBox()
        Me.ckBilling = New System.Windows.Forms.CheckBox()
        Me.ckPatientType = New System.Windows.Forms.CheckBox()
        Me.ckPatientCode = New System.Windows.Forms.CheckBox()
        Me.ckPatients = New System.Windows.Forms.CheckBox()
        Me.ckPatientImages = New System.Windows.Forms.CheckBox()
        Me.ckPatientNotes = New System.Windows.Forms.CheckBox()
        Me.ckPractice = New System.Windows.Forms.CheckBox()
        Me.ckProviders = New System.Windows.Forms.CheckBox()
        Me.ckTransactionCodes = New System.Windows.Forms.CheckBox()
        Me.llAddresses = New System.Windows.Forms.LinkLabel()
        Me.llAppointment = New System.Windows.Forms.LinkLabel()
        Me.llBillingDetails = New System.Windows.Forms.LinkLabel()
        Me.llDiagnosis = New System.Windows.Forms.LinkLabel()
        Me.llGuarantors = New System.Windows.Forms.LinkLabel()
        Me.llInsurance = New System.Windows.Forms.LinkLabel()
        Me.llPatientNotes = New System.Windows.Forms.LinkLabel()
        Me.llPatientImages = New System.Windows.Forms.LinkLabel()
        Me.llPatientType = New System.Windows.Forms.LinkLabel()
        Me.llPatientCode = New System.Windows.Forms.LinkLabel()
        Me.llPatient = New System.Windows.Forms.LinkLabel()
        Me.llLocations = New System.Windows.Forms.LinkLabel()
        Me.llWarnings = New System.Windows.Forms.LinkLabel()
        Me.llUsers = New System.Windows.Forms.LinkLabel()
        Me.llTransactionCodes = New System.Windows.Forms.LinkLabel()
        Me.llProviders = New System.Windows.Forms.LinkLabel()
        Me.llPractice = New System.Windows.Forms.LinkLabel()
        Me.txtPhxPracticeName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbTables = New System.Windows.Forms.GroupBox()
        Me.llIDExceptions = New System.Windows.Forms.LinkLabel()
        Me.ckIDExceptions = New System.Windows.Forms.CheckBox()
        Me.cboLytecPractice = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbPractice = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLytecDBName = New System.Windows.Forms.TextBox()
        Me.txtPhxDBName = New System.Windows.Forms.TextBox()
        Me.llRecalcBalances = New System.Windows.Forms.LinkLabel()
        Me.tbrBottom.SuspendLayout()
        CType(Me.prgBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTables.SuspendLayout()
        Me.gbPractice.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblReady
        '
        Me.lblReady.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReady.Appearance.Options.UseFont = True
        Me.lblReady.Location = New System.Drawing.Point(34, 11)
        Me.lblReady.Name = "lblReady"
        Me.lblReady.Size = New System.Drawing.Size(176, 23)
        Me.lblReady.TabIndex = 1
        Me.lblReady.Text = "Ready to upgrade!"
        '
        'lblWelcome
        '
        Me.lblWelcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.Location = New System.Drawing.Point(44, 43)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(796, 88)
        Me.lblWelcome.TabIndex = 2
        Me.lblWelcome.Text = resources.GetString("lblWelcome.Text")
        '
        'tbrBottom
        '
        Me.tbrBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdGetStarted, Me.ToolStripSeparator3, Me.cmdUpgrade, Me.ToolStripSeparator1, Me.ToolStripSeparator2})
        Me.tbrBottom.Location = New System.Drawing.Point(0, 527)
        Me.tbrBottom.Name = "tbrBottom"
        Me.tbrBottom.Size = New System.Drawing.Size(852, 25)
        Me.tbrBottom.TabIndex = 3
        Me.tbrBottom.Text = "ToolStrip1"
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = False
        Me.cmdCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 22)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdGetStarted
        '
        Me.cmdGetStarted.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdGetStarted.AutoSize = False
        Me.cmdGetStarted.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdGetStarted.Enabled = False
        Me.cmdGetStarted.Image = CType(resources.GetObject("cmdGetStarted.Image"), System.Drawing.Image)
        Me.cmdGetStarted.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdGetStarted.Name = "cmdGetStarted"
        Me.cmdGetStarted.Size = New System.Drawing.Size(100, 22)
        Me.cmdGetStarted.Text = "Get Started"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cmdUpgrade
        '
        Me.cmdUpgrade.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdUpgrade.AutoSize = False
        Me.cmdUpgrade.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdUpgrade.Image = CType(resources.GetObject("cmdUpgrade.Image"), System.Drawing.Image)
        Me.cmdUpgrade.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdUpgrade.Name = "cmdUpgrade"
        Me.cmdUpgrade.Size = New System.Drawing.Size(100, 22)
        Me.cmdUpgrade.Text = "Upgrade"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Location = New System.Drawing.Point(5, 19)
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Size = New System.Drawing.Size(85, 20)
        Me.cmdSelectAll.TabIndex = 4
        Me.cmdSelectAll.Text = "Select All"
        Me.cmdSelectAll.UseVisualStyleBackColor = True
        '
        'cmdSelectNone
        '
        Me.cmdSelectNone.Location = New System.Drawing.Point(96, 19)
        Me.cmdSelectNone.Name = "cmdSelectNone"
        Me.cmdSelectNone.Size = New System.Drawing.Size(85, 20)
        Me.cmdSelectNone.TabIndex = 5
        Me.cmdSelectNone.Text = "Select None"
        Me.cmdSelectNone.UseVisualStyleBackColor = True
        '
        'prgBar
        '
        Me.prgBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prgBar.EditValue = 0
        Me.prgBar.Location = New System.Drawing.Point(47, 476)
        Me.prgBar.Name = "prgBar"
        Me.prgBar.Size = New System.Drawing.Size(759, 24)
        Me.prgBar.TabIndex = 6
        Me.prgBar.Visible = False
        '
        'ckAddresses
        '
        Me.ckAddresses.AutoSize = True
        Me.ckAddresses.Checked = True
        Me.ckAddresses.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAddresses.Location = New System.Drawing.Point(18, 54)
        Me.ckAddresses.Name = "ckAddresses"
        Me.ckAddresses.Size = New System.Drawing.Size(78, 17)
        Me.ckAddresses.TabIndex = 7
        Me.ckAddresses.Text = "Addresses "
        Me.ckAddresses.UseVisualStyleBackColor = True
        '
        'ckAppts
        '
        Me.ckAppts.AutoSize = True
        Me.ckAppts.Checked = True
        Me.ckAppts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAppts.Location = New System.Drawing.Point(18, 77)
        Me.ckAppts.Name = "ckAppts"
        Me.ckAppts.Size = New System.Drawing.Size(111, 17)
        Me.ckAppts.TabIndex = 8
        Me.ckAppts.Text = "Appointment Data"
        Me.ckAppts.UseVisualStyleBackColor = True
        '
        'ckWarnings
        '
        Me.ckWarnings.AutoSize = True
        Me.ckWarnings.Checked = True
        Me.ckWarnings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckWarnings.Location = New System.Drawing.Point(499, 146)
        Me.ckWarnings.Name = "ckWarnings"
        Me.ckWarnings.Size = New System.Drawing.Size(135, 17)
        Me.ckWarnings.TabIndex = 9
        Me.ckWarnings.Text = "Warnings (Hold Codes)"
        Me.ckWarnings.UseVisualStyleBackColor = True
        '
        'ckInsurance
        '
        Me.ckInsurance.AutoSize = True
        Me.ckInsurance.Checked = True
        Me.ckInsurance.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckInsurance.Location = New System.Drawing.Point(18, 169)
        Me.ckInsurance.Name = "ckInsurance"
        Me.ckInsurance.Size = New System.Drawing.Size(99, 17)
        Me.ckInsurance.TabIndex = 10
        Me.ckInsurance.Text = "Insurance Data"
        Me.ckInsurance.UseVisualStyleBackColor = True
        '
        'ckLocations
        '
        Me.ckLocations.AutoSize = True
        Me.ckLocations.Checked = True
        Me.ckLocations.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckLocations.Location = New System.Drawing.Point(242, 54)
        Me.ckLocations.Name = "ckLocations"
        Me.ckLocations.Size = New System.Drawing.Size(72, 17)
        Me.ckLocations.TabIndex = 11
        Me.ckLocations.Text = "Locations"
        Me.ckLocations.UseVisualStyleBackColor = True
        '
        'ckUsers
        '
        Me.ckUsers.AutoSize = True
        Me.ckUsers.Checked = True
        Me.ckUsers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckUsers.Location = New System.Drawing.Point(498, 123)
        Me.ckUsers.Name = "ckUsers"
        Me.ckUsers.Size = New System.Drawing.Size(53, 17)
        Me.ckUsers.TabIndex = 12
        Me.ckUsers.Text = "Users"
        Me.ckUsers.UseVisualStyleBackColor = True
        '
        'ckGuarantors
        '
        Me.ckGuarantors.AutoSize = True
        Me.ckGuarantors.Checked = True
        Me.ckGuarantors.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckGuarantors.Location = New System.Drawing.Point(18, 146)
        Me.ckGuarantors.Name = "ckGuarantors"
        Me.ckGuarantors.Size = New System.Drawing.Size(78, 17)
        Me.ckGuarantors.TabIndex = 13
        Me.ckGuarantors.Text = "Guarantors"
        Me.ckGuarantors.UseVisualStyleBackColor = True
        '
        'ckDiagnosis
        '
        Me.ckDiagnosis.AutoSize = True
        Me.ckDiagnosis.Checked = True
        Me.ckDiagnosis.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckDiagnosis.Location = New System.Drawing.Point(18, 123)
        Me.ckDiagnosis.Name = "ckDiagnosis"
        Me.ckDiagnosis.Size = New System.Drawing.Size(72, 17)
        Me.ckDiagnosis.TabIndex = 14
        Me.ckDiagnosis.Text = "Diagnosis"
        Me.ckDiagnosis.UseVisualStyleBackColor = True
        '
        'ckBilling
        '
        Me.ckBilling.AutoSize = True
        Me.ckBilling.Checked = True
        Me.ckBilling.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckBilling.Location = New System.Drawing.Point(18, 100)
        Me.ckBilling.Name = "ckBilling"
        Me.ckBilling.Size = New System.Drawing.Size(88, 17)
        Me.ckBilling.TabIndex = 15
        Me.ckBilling.Text = "Billing Details"
        Me.ckBilling.UseVisualStyleBackColor = True
        '
        'ckPatientType
        '
        Me.ckPatientType.AutoSize = True
        Me.ckPatientType.Checked = True
        Me.ckPatientType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPatientType.Location = New System.Drawing.Point(242, 123)
        Me.ckPatientType.Name = "ckPatientType"
        Me.ckPatientType.Size = New System.Drawing.Size(86, 17)
        Me.ckPatientType.TabIndex = 16
        Me.ckPatientType.Text = "Patient Type"
        Me.ckPatientType.UseVisualStyleBackColor = True
        '
        'ckPatientCode
        '
        Me.ckPatientCode.AutoSize = True
        Me.ckPatientCode.Checked = True
        Me.ckPatientCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPatientCode.Location = New System.Drawing.Point(242, 100)
        Me.ckPatientCode.Name = "ckPatientCode"
        Me.ckPatientCode.Size = New System.Drawing.Size(87, 17)
        Me.ckPatientCode.TabIndex = 17
        Me.ckPatientCode.Text = "Patient Code"
        Me.ckPatientCode.UseVisualStyleBackColor = True
        '
        'ckPatients
        '
        Me.ckPatients.AutoSize = True
        Me.ckPatients.Checked = True
        Me.ckPatients.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPatients.Location = New System.Drawing.Point(242, 77)
        Me.ckPatients.Name = "ckPatients"
        Me.ckPatients.Size = New System.Drawing.Size(64, 17)
        Me.ckPatients.TabIndex = 18
        Me.ckPatients.Text = "Patients"
        Me.ckPatients.UseVisualStyleBackColor = True
        '
        'ckPatientImages
        '
        Me.ckPatientImages.AutoSize = True
        Me.ckPatientImages.Checked = True
        Me.ckPatientImages.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPatientImages.Location = New System.Drawing.Point(242, 146)
        Me.ckPatientImages.Name = "ckPatientImages"
        Me.ckPatientImages.Size = New System.Drawing.Size(96, 17)
        Me.ckPatientImages.TabIndex = 19
        Me.ckPatientImages.Text = "Patient Images"
        Me.ckPatientImages.UseVisualStyleBackColor = True
        '
        'ckPatientNotes
        '
        Me.ckPatientNotes.AutoSize = True
        Me.ckPatientNotes.Checked = True
        Me.ckPatientNotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPatientNotes.Location = New System.Drawing.Point(242, 169)
        Me.ckPatientNotes.Name = "ckPatientNotes"
        Me.ckPatientNotes.Size = New System.Drawing.Size(90, 17)
        Me.ckPatientNotes.TabIndex = 20
        Me.ckPatientNotes.Text = "Patient Notes"
        Me.ckPatientNotes.UseVisualStyleBackColor = True
        '
        'ckPractice
        '
        Me.ckPractice.AutoSize = True
        Me.ckPractice.Checked = True
        Me.ckPractice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPractice.Location = New System.Drawing.Point(499, 54)
        Me.ckPractice.Name = "ckPractice"
        Me.ckPractice.Size = New System.Drawing.Size(65, 17)
        Me.ckPractice.TabIndex = 21
        Me.ckPractice.Text = "Practice"
        Me.ckPractice.UseVisualStyleBackColor = True
        '
        'ckProviders
        '
        Me.ckProviders.AutoSize = True
        Me.ckProviders.Checked = True
        Me.ckProviders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckProviders.Location = New System.Drawing.Point(499, 77)
        Me.ckProviders.Name = "ckProviders"
        Me.ckProviders.Size = New System.Drawing.Size(70, 17)
        Me.ckProviders.TabIndex = 22
        Me.ckProviders.Text = "Providers"
        Me.ckProviders.UseVisualStyleBackColor = True
        '
        'ckTransactionCodes
        '
        Me.ckTransactionCodes.AutoSize = True
        Me.ckTransactionCodes.Checked = True
        Me.ckTransactionCodes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckTransactionCodes.Location = New System.Drawing.Point(499, 100)
        Me.ckTransactionCodes.Name = "ckTransactionCodes"
        Me.ckTransactionCodes.Size = New System.Drawing.Size(115, 17)
        Me.ckTransactionCodes.TabIndex = 23
        Me.ckTransactionCodes.Text = "Transaction Codes"
        Me.ckTransactionCodes.UseVisualStyleBackColor = True
        '
        'llAddresses
        '
        Me.llAddresses.AutoSize = True
        Me.llAddresses.Location = New System.Drawing.Point(141, 55)
        Me.llAddresses.Name = "llAddresses"
        Me.llAddresses.Size = New System.Drawing.Size(68, 13)
        Me.llAddresses.TabIndex = 24
        Me.llAddresses.TabStop = True
        Me.llAddresses.Text = "Processing..."
        Me.llAddresses.Visible = False
        '
        'llAppointment
        '
        Me.llAppointment.AutoSize = True
        Me.llAppointment.Location = New System.Drawing.Point(141, 77)
        Me.llAppointment.Name = "llAppointment"
        Me.llAppointment.Size = New System.Drawing.Size(68, 13)
        Me.llAppointment.TabIndex = 25
        Me.llAppointment.TabStop = True
        Me.llAppointment.Text = "Processing..."
        Me.llAppointment.Visible = False
        '
        'llBillingDetails
        '
        Me.llBillingDetails.AutoSize = True
        Me.llBillingDetails.Location = New System.Drawing.Point(141, 101)
        Me.llBillingDetails.Name = "llBillingDetails"
        Me.llBillingDetails.Size = New System.Drawing.Size(68, 13)
        Me.llBillingDetails.TabIndex = 26
        Me.llBillingDetails.TabStop = True
        Me.llBillingDetails.Text = "Processing..."
        Me.llBillingDetails.Visible = False
        '
        'llDiagnosis
        '
        Me.llDiagnosis.AutoSize = True
        Me.llDiagnosis.Location = New System.Drawing.Point(141, 124)
        Me.llDiagnosis.Name = "llDiagnosis"
        Me.llDiagnosis.Size = New System.Drawing.Size(68, 13)
        Me.llDiagnosis.TabIndex = 27
        Me.llDiagnosis.TabStop = True
        Me.llDiagnosis.Text = "Processing..."
        Me.llDiagnosis.Visible = False
        '
        'llGuarantors
        '
        Me.llGuarantors.AutoSize = True
        Me.llGuarantors.Location = New System.Drawing.Point(141, 147)
        Me.llGuarantors.Name = "llGuarantors"
        Me.llGuarantors.Size = New System.Drawing.Size(68, 13)
        Me.llGuarantors.TabIndex = 28
        Me.llGuarantors.TabStop = True
        Me.llGuarantors.Text = "Processing..."
        Me.llGuarantors.Visible = False
        '
        'llInsurance
        '
        Me.llInsurance.AutoSize = True
        Me.llInsurance.LinkColor = System.Drawing.Color.Blue
        Me.llInsurance.Location = New System.Drawing.Point(141, 170)
        Me.llInsurance.Name = "llInsurance"
        Me.llInsurance.Size = New System.Drawing.Size(68, 13)
        Me.llInsurance.TabIndex = 29
        Me.llInsurance.TabStop = True
        Me.llInsurance.Text = "Processing..."
        Me.llInsurance.Visible = False
        '
        'llPatientNotes
        '
        Me.llPatientNotes.AutoSize = True
        Me.llPatientNotes.Location = New System.Drawing.Point(375, 169)
        Me.llPatientNotes.Name = "llPatientNotes"
        Me.llPatientNotes.Size = New System.Drawing.Size(68, 13)
        Me.llPatientNotes.TabIndex = 35
        Me.llPatientNotes.TabStop = True
        Me.llPatientNotes.Text = "Processing..."
        Me.llPatientNotes.Visible = False
        '
        'llPatientImages
        '
        Me.llPatientImages.AutoSize = True
        Me.llPatientImages.Location = New System.Drawing.Point(375, 146)
        Me.llPatientImages.Name = "llPatientImages"
        Me.llPatientImages.Size = New System.Drawing.Size(68, 13)
        Me.llPatientImages.TabIndex = 34
        Me.llPatientImages.TabStop = True
        Me.llPatientImages.Text = "Processing..."
        Me.llPatientImages.Visible = False
        '
        'llPatientType
        '
        Me.llPatientType.AutoSize = True
        Me.llPatientType.Location = New System.Drawing.Point(375, 123)
        Me.llPatientType.Name = "llPatientType"
        Me.llPatientType.Size = New System.Drawing.Size(68, 13)
        Me.llPatientType.TabIndex = 33
        Me.llPatientType.TabStop = True
        Me.llPatientType.Text = "Processing..."
        Me.llPatientType.Visible = False
        '
        'llPatientCode
        '
        Me.llPatientCode.AutoSize = True
        Me.llPatientCode.Location = New System.Drawing.Point(375, 100)
        Me.llPatientCode.Name = "llPatientCode"
        Me.llPatientCode.Size = New System.Drawing.Size(68, 13)
        Me.llPatientCode.TabIndex = 32
        Me.llPatientCode.TabStop = True
        Me.llPatientCode.Text = "Processing..."
        Me.llPatientCode.Visible = False
        '
        'llPatient
        '
        Me.llPatient.AutoSize = True
        Me.llPatient.Location = New System.Drawing.Point(375, 76)
        Me.llPatient.Name = "llPatient"
        Me.llPatient.Size = New System.Drawing.Size(68, 13)
        Me.llPatient.TabIndex = 31
        Me.llPatient.TabStop = True
        Me.llPatient.Text = "Processing..."
        Me.llPatient.Visible = False
        '
        'llLocations
        '
        Me.llLocations.AutoSize = True
        Me.llLocations.Location = New System.Drawing.Point(375, 54)
        Me.llLocations.Name = "llLocations"
        Me.llLocations.Size = New System.Drawing.Size(68, 13)
        Me.llLocations.TabIndex = 30
        Me.llLocations.TabStop = True
        Me.llLocations.Text = "Processing..."
        Me.llLocations.Visible = False
        '
        'llWarnings
        '
        Me.llWarnings.AutoSize = True
        Me.llWarnings.Location = New System.Drawing.Point(644, 146)
        Me.llWarnings.Name = "llWarnings"
        Me.llWarnings.Size = New System.Drawing.Size(68, 13)
        Me.llWarnings.TabIndex = 40
        Me.llWarnings.TabStop = True
        Me.llWarnings.Text = "Processing..."
        Me.llWarnings.Visible = False
        '
        'llUsers
        '
        Me.llUsers.AutoSize = True
        Me.llUsers.Location = New System.Drawing.Point(644, 123)
        Me.llUsers.Name = "llUsers"
        Me.llUsers.Size = New System.Drawing.Size(68, 13)
        Me.llUsers.TabIndex = 39
        Me.llUsers.TabStop = True
        Me.llUsers.Text = "Processing..."
        Me.llUsers.Visible = False
        '
        'llTransactionCodes
        '
        Me.llTransactionCodes.AutoSize = True
        Me.llTransactionCodes.Location = New System.Drawing.Point(644, 100)
        Me.llTransactionCodes.Name = "llTransactionCodes"
        Me.llTransactionCodes.Size = New System.Drawing.Size(68, 13)
        Me.llTransactionCodes.TabIndex = 38
        Me.llTransactionCodes.TabStop = True
        Me.llTransactionCodes.Text = "Processing..."
        Me.llTransactionCodes.Visible = False
        '
        'llProviders
        '
        Me.llProviders.AutoSize = True
        Me.llProviders.Location = New System.Drawing.Point(644, 76)
        Me.llProviders.Name = "llProviders"
        Me.llProviders.Size = New System.Drawing.Size(68, 13)
        Me.llProviders.TabIndex = 37
        Me.llProviders.TabStop = True
        Me.llProviders.Text = "Processing..."
        Me.llProviders.Visible = False
        '
        'llPractice
        '
        Me.llPractice.AutoSize = True
        Me.llPractice.Location = New System.Drawing.Point(644, 54)
        Me.llPractice.Name = "llPractice"
        Me.llPractice.Size = New System.Drawing.Size(68, 13)
        Me.llPractice.TabIndex = 36
        Me.llPractice.TabStop = True
        Me.llPractice.Text = "Processing..."
        Me.llPractice.Visible = False
        '
        'txtPhxPracticeName
        '
        Me.txtPhxPracticeName.Location = New System.Drawing.Point(128, 40)
        Me.txtPhxPracticeName.Name = "txtPhxPracticeName"
        Me.txtPhxPracticeName.Size = New System.Drawing.Size(253, 20)
        Me.txtPhxPracticeName.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Phoenix Practice"
        '
        'gbTables
        '
        Me.gbTables.Controls.Add(Me.llRecalcBalances)
        Me.gbTables.Controls.Add(Me.llIDExceptions)
        Me.gbTables.Controls.Add(Me.ckIDExceptions)
        Me.gbTables.Controls.Add(Me.llTransactionCodes)
        Me.gbTables.Controls.Add(Me.ckAddresses)
        Me.gbTables.Controls.Add(Me.ckAppts)
        Me.gbTables.Controls.Add(Me.llWarnings)
        Me.gbTables.Controls.Add(Me.cmdSelectNone)
        Me.gbTables.Controls.Add(Me.ckWarnings)
        Me.gbTables.Controls.Add(Me.cmdSelectAll)
        Me.gbTables.Controls.Add(Me.llUsers)
        Me.gbTables.Controls.Add(Me.ckInsurance)
        Me.gbTables.Controls.Add(Me.ckLocations)
        Me.gbTables.Controls.Add(Me.llProviders)
        Me.gbTables.Controls.Add(Me.ckUsers)
        Me.gbTables.Controls.Add(Me.llPractice)
        Me.gbTables.Controls.Add(Me.ckGuarantors)
        Me.gbTables.Controls.Add(Me.llPatientNotes)
        Me.gbTables.Controls.Add(Me.ckDiagnosis)
        Me.gbTables.Controls.Add(Me.llPatientImages)
        Me.gbTables.Controls.Add(Me.ckBilling)
        Me.gbTables.Controls.Add(Me.llPatientType)
        Me.gbTables.Controls.Add(Me.ckPatientType)
        Me.gbTables.Controls.Add(Me.llPatientCode)
        Me.gbTables.Controls.Add(Me.ckPatientCode)
        Me.gbTables.Controls.Add(Me.llPatient)
        Me.gbTables.Controls.Add(Me.ckPatients)
        Me.gbTables.Controls.Add(Me.llLocations)
        Me.gbTables.Controls.Add(Me.ckPatientImages)
        Me.gbTables.Controls.Add(Me.llInsurance)
        Me.gbTables.Controls.Add(Me.ckPatientNotes)
        Me.gbTables.Controls.Add(Me.llGuarantors)
        Me.gbTables.Controls.Add(Me.ckPractice)
        Me.gbTables.Controls.Add(Me.llDiagnosis)
        Me.gbTables.Controls.Add(Me.ckProviders)
        Me.gbTables.Controls.Add(Me.llBillingDetails)
        Me.gbTables.Controls.Add(Me.ckTransactionCodes)
        Me.gbTables.Controls.Add(Me.llAppointment)
        Me.gbTables.Controls.Add(Me.llAddresses)
        Me.gbTables.Location = New System.Drawing.Point(47, 229)
        Me.gbTables.Name = "gbTables"
        Me.gbTables.Size = New System.Drawing.Size(755, 218)
        Me.gbTables.TabIndex = 44
        Me.gbTables.TabStop = False
        Me.gbTables.Text = "What data would you like to upgrade?"
        '
        'llIDExceptions
        '
        Me.llIDExceptions.AutoSize = True
        Me.llIDExceptions.Location = New System.Drawing.Point(644, 170)
        Me.llIDExceptions.Name = "llIDExceptions"
        Me.llIDExceptions.Size = New System.Drawing.Size(68, 13)
        Me.llIDExceptions.TabIndex = 42
        Me.llIDExceptions.TabStop = True
        Me.llIDExceptions.Text = "Processing..."
        Me.llIDExceptions.Visible = False
        '
        'ckIDExceptions
        '
        Me.ckIDExceptions.AutoSize = True
        Me.ckIDExceptions.Checked = True
        Me.ckIDExceptions.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckIDExceptions.Location = New System.Drawing.Point(499, 170)
        Me.ckIDExceptions.Name = "ckIDExceptions"
        Me.ckIDExceptions.Size = New System.Drawing.Size(138, 17)
        Me.ckIDExceptions.TabIndex = 41
        Me.ckIDExceptions.Text = "ID Exceptions (EDI IDs)"
        Me.ckIDExceptions.UseVisualStyleBackColor = True
        '
        'cboLytecPractice
        '
        Me.cboLytecPractice.FormattingEnabled = True
        Me.cboLytecPractice.Location = New System.Drawing.Point(128, 13)
        Me.cboLytecPractice.Name = "cboLytecPractice"
        Me.cboLytecPractice.Size = New System.Drawing.Size(251, 21)
        Me.cboLytecPractice.TabIndex = 45
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Lytec Practice"
        '
        'gbPractice
        '
        Me.gbPractice.Controls.Add(Me.Label4)
        Me.gbPractice.Controls.Add(Me.Label2)
        Me.gbPractice.Controls.Add(Me.txtLytecDBName)
        Me.gbPractice.Controls.Add(Me.txtPhxDBName)
        Me.gbPractice.Controls.Add(Me.Label3)
        Me.gbPractice.Controls.Add(Me.cboLytecPractice)
        Me.gbPractice.Controls.Add(Me.txtPhxPracticeName)
        Me.gbPractice.Controls.Add(Me.Label1)
        Me.gbPractice.Location = New System.Drawing.Point(50, 138)
        Me.gbPractice.Name = "gbPractice"
        Me.gbPractice.Size = New System.Drawing.Size(752, 72)
        Me.gbPractice.TabIndex = 48
        Me.gbPractice.TabStop = False
        Me.gbPractice.Text = "Practice Selection"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(387, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Database Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(385, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Database Name"
        '
        'txtLytecDBName
        '
        Me.txtLytecDBName.Location = New System.Drawing.Point(480, 12)
        Me.txtLytecDBName.Name = "txtLytecDBName"
        Me.txtLytecDBName.ReadOnly = True
        Me.txtLytecDBName.Size = New System.Drawing.Size(253, 20)
        Me.txtLytecDBName.TabIndex = 49
        '
        'txtPhxDBName
        '
        Me.txtPhxDBName.Location = New System.Drawing.Point(480, 40)
        Me.txtPhxDBName.Name = "txtPhxDBName"
        Me.txtPhxDBName.Size = New System.Drawing.Size(253, 20)
        Me.txtPhxDBName.TabIndex = 48
        '
        'llRecalcBalances
        '
        Me.llRecalcBalances.AutoSize = True
        Me.llRecalcBalances.Location = New System.Drawing.Point(239, 194)
        Me.llRecalcBalances.Name = "llRecalcBalances"
        Me.llRecalcBalances.Size = New System.Drawing.Size(68, 13)
        Me.llRecalcBalances.TabIndex = 43
        Me.llRecalcBalances.TabStop = True
        Me.llRecalcBalances.Text = "Processing..."
        Me.llRecalcBalances.Visible = False
        '
        'frmUpgradeLytec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 552)
        Me.Controls.Add(Me.gbPractice)
        Me.Controls.Add(Me.gbTables)
        Me.Controls.Add(Me.prgBar)
        Me.Controls.Add(Me.tbrBottom)
        Me.Controls.Add(Me.lblWelcome)
        Me.Controls.Add(Me.lblReady)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpgradeLytec"
        Me.Text = "Upgrade Lytec Practice to Phoenix"
        Me.tbrBottom.ResumeLayout(False)
        Me.tbrBottom.PerformLayout()
        CType(Me.prgBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTables.ResumeLayout(False)
        Me.gbTables.PerformLayout()
        Me.gbPractice.ResumeLayout(False)
        Me.gbPractice.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
