Partial Class frmTableLayouts
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTableLayouts))
        Me.tabsVisit = New System.Windows.Forms.TabControl()
        Me.ctxShowVisitTabs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSupportingDocs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFunctionalActivity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuObjectiveAssessment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGoals = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPlan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNarrative = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTodaysTreatment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreObjectiveAssessment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreFunctionalAssessment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPostObjectiveAssessment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPostFunctionalAssessment = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabSupportingDocs = New System.Windows.Forms.TabPage()
        Me.flxSupportingDocs = New System.Windows.Forms.DataGridView()
        Me.colDocumentPrint = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDocumentFile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDocumentName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDocumentDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDocumentType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDocumentStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDocumentUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ctxColumnDetails = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ColumnDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbrDocuments = New System.Windows.Forms.ToolStrip()
        Me.tabFunctionalActivity = New System.Windows.Forms.TabPage()
        Me.flxActivity = New System.Windows.Forms.DataGridView()
        Me.tbrFA = New System.Windows.Forms.ToolStrip()
        Me.tabOA = New System.Windows.Forms.TabPage()
        Me.flxObjectiveAssessment = New System.Windows.Forms.DataGridView()
        Me.colAssessmentItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLookupAssessment = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colRecheck = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colGoal = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colCurrentValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNumpick = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colComments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrOA = New System.Windows.Forms.ToolStrip()
        Me.tabGoals = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.flxLTGoals = New System.Windows.Forms.DataGridView()
        Me.tbrLTGoals = New System.Windows.Forms.ToolStrip()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.flxSTGoals = New System.Windows.Forms.DataGridView()
        Me.tbrSTGoals = New System.Windows.Forms.ToolStrip()
        Me.tabPlan = New System.Windows.Forms.TabPage()
        Me.tbrPlan = New System.Windows.Forms.ToolStrip()
        Me.flxPlan = New System.Windows.Forms.DataGridView()
        Me.tabNarrative = New System.Windows.Forms.TabPage()
        Me.pnlPicklist = New System.Windows.Forms.Panel()
        Me.flxPicklist = New System.Windows.Forms.DataGridView()
        Me.colPicklistSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrPicklist = New System.Windows.Forms.ToolStrip()
        Me.txtNarrative = New System.Windows.Forms.RichTextBox()
        Me.rtbCopy = New System.Windows.Forms.RichTextBox()
        Me.txtPreviewNarrative = New System.Windows.Forms.RichTextBox()
        Me.tabTodaysRx = New System.Windows.Forms.TabPage()
        Me.tabsTreatment = New System.Windows.Forms.TabControl()
        Me.ctxMnuTodaysTreatment = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTreatments = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGymProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHomeProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTherex = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabTreatment = New System.Windows.Forms.TabPage()
        Me.flxTreatment = New System.Windows.Forms.DataGridView()
        Me.tbrTreatments = New System.Windows.Forms.ToolStrip()
        Me.tabGym = New System.Windows.Forms.TabPage()
        Me.flxGym = New System.Windows.Forms.DataGridView()
        Me.tbrGym = New System.Windows.Forms.ToolStrip()
        Me.tabHome = New System.Windows.Forms.TabPage()
        Me.flxHome = New System.Windows.Forms.DataGridView()
        Me.tbrHome = New System.Windows.Forms.ToolStrip()
        Me.tabTherex = New System.Windows.Forms.TabPage()
        Me.flxTherex = New System.Windows.Forms.DataGridView()
        Me.tbrTherex = New System.Windows.Forms.ToolStrip()
        Me.tabPreOA = New System.Windows.Forms.TabPage()
        Me.flxPreOA = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewButtonColumn2 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrPreOA = New System.Windows.Forms.ToolStrip()
        Me.tabPreFA = New System.Windows.Forms.TabPage()
        Me.flxPreFA = New System.Windows.Forms.DataGridView()
        Me.tbrPreFA = New System.Windows.Forms.ToolStrip()
        Me.tabPostOA = New System.Windows.Forms.TabPage()
        Me.flxPostOA = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewButtonColumn3 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewButtonColumn4 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrPostOA = New System.Windows.Forms.ToolStrip()
        Me.tabPostFA = New System.Windows.Forms.TabPage()
        Me.flxPostFA = New System.Windows.Forms.DataGridView()
        Me.tbrPostFA = New System.Windows.Forms.ToolStrip()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.lblShowDesignFor = New System.Windows.Forms.ToolStripLabel()
        Me.cboVisitType = New System.Windows.Forms.ToolStripComboBox()
        Me.tbrBottom = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdAddDocument = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveDoc = New System.Windows.Forms.ToolStripButton()
        Me.cmdInsertFArow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveAct = New System.Windows.Forms.ToolStripButton()
        Me.cmdInsertOARow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveOARow = New System.Windows.Forms.ToolStripButton()
        Me.cmdOARowDown = New System.Windows.Forms.ToolStripButton()
        Me.cmdOARowUp = New System.Windows.Forms.ToolStripButton()
        Me.cmdInsertLTGoalRow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveLTGoalRow = New System.Windows.Forms.ToolStripButton()
        Me.cmdInsertSTGoalRow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveSTGoalRow = New System.Windows.Forms.ToolStripButton()
        Me.cmdPlanInsertRow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.cmdPlanRemoveRow = New System.Windows.Forms.ToolStripButton()
        Me.cmdPicklistCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdPicklistOK = New System.Windows.Forms.ToolStripButton()
        Me.cmdPicklistMultiSelect = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddEditTreatment = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveTreatment = New System.Windows.Forms.ToolStripButton()
        Me.cmdInsertGym = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveGym = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddHome = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveHome = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddTherex = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveTherex = New System.Windows.Forms.ToolStripButton()
        Me.cmdPreOAInsertRow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.cmdPreOARemoveRow = New System.Windows.Forms.ToolStripButton()
        Me.cmdPreFAInsertRow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.cmdPreFARemoveRow = New System.Windows.Forms.ToolStripButton()
        Me.cmdPostOAInsertRow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.cmdPostOARemoveRow = New System.Windows.Forms.ToolStripButton()
        Me.cmdPostFAInsertRow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.cmdPostFARemoveRow = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdOK = New System.Windows.Forms.ToolStripButton()
        Me.tabsVisit.SuspendLayout()
        Me.ctxShowVisitTabs.SuspendLayout()
        Me.tabSupportingDocs.SuspendLayout()
        CType(Me.flxSupportingDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxColumnDetails.SuspendLayout()
        Me.tbrDocuments.SuspendLayout()
        Me.tabFunctionalActivity.SuspendLayout()
        CType(Me.flxActivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrFA.SuspendLayout()
        Me.tabOA.SuspendLayout()
        CType(Me.flxObjectiveAssessment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrOA.SuspendLayout()
        Me.tabGoals.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.flxLTGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrLTGoals.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.flxSTGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrSTGoals.SuspendLayout()
        Me.tabPlan.SuspendLayout()
        Me.tbrPlan.SuspendLayout()
        CType(Me.flxPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNarrative.SuspendLayout()
        Me.pnlPicklist.SuspendLayout()
        CType(Me.flxPicklist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrPicklist.SuspendLayout()
        Me.tabTodaysRx.SuspendLayout()
        Me.tabsTreatment.SuspendLayout()
        Me.ctxMnuTodaysTreatment.SuspendLayout()
        Me.tabTreatment.SuspendLayout()
        CType(Me.flxTreatment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrTreatments.SuspendLayout()
        Me.tabGym.SuspendLayout()
        CType(Me.flxGym, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrGym.SuspendLayout()
        Me.tabHome.SuspendLayout()
        CType(Me.flxHome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrHome.SuspendLayout()
        Me.tabTherex.SuspendLayout()
        CType(Me.flxTherex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrTherex.SuspendLayout()
        Me.tabPreOA.SuspendLayout()
        CType(Me.flxPreOA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrPreOA.SuspendLayout()
        Me.tabPreFA.SuspendLayout()
        CType(Me.flxPreFA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrPreFA.SuspendLayout()
        Me.tabPostOA.SuspendLayout()
        CType(Me.flxPostOA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrPostOA.SuspendLayout()
        Me.tabPostFA.SuspendLayout()
        CType(Me.flxPostFA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrPostFA.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.tbrBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabsVisit
        '
        Me.tabsVisit.AllowDrop = True
        Me.tabsVisit.ContextMenuStrip = Me.ctxShowVisitTabs
        Me.tabsVisit.Controls.Add(Me.tabSupportingDocs)
        Me.tabsVisit.Controls.Add(Me.tabFunctionalActivity)
        Me.tabsVisit.Controls.Add(Me.tabOA)
        Me.tabsVisit.Controls.Add(Me.tabGoals)
        Me.tabsVisit.Controls.Add(Me.tabPlan)
        Me.tabsVisit.Controls.Add(Me.tabNarrative)
        Me.tabsVisit.Controls.Add(Me.tabTodaysRx)
        Me.tabsVisit.Controls.Add(Me.tabPreOA)
        Me.tabsVisit.Controls.Add(Me.tabPreFA)
        Me.tabsVisit.Controls.Add(Me.tabPostOA)
        Me.tabsVisit.Controls.Add(Me.tabPostFA)
        Me.tabsVisit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabsVisit.Location = New System.Drawing.Point(0, 25)
        Me.tabsVisit.Name = "tabsVisit"
        Me.tabsVisit.SelectedIndex = 0
        Me.tabsVisit.Size = New System.Drawing.Size(960, 371)
        Me.tabsVisit.TabIndex = 1
        '
        'ctxShowVisitTabs
        '
        Me.ctxShowVisitTabs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSupportingDocs, Me.mnuFunctionalActivity, Me.mnuObjectiveAssessment, Me.mnuGoals, Me.mnuPlan, Me.mnuNarrative, Me.mnuTodaysTreatment, Me.mnuPreObjectiveAssessment, Me.mnuPreFunctionalAssessment, Me.mnuPostObjectiveAssessment, Me.mnuPostFunctionalAssessment})
        Me.ctxShowVisitTabs.Name = "mnuShowVisitTabs"
        Me.ctxShowVisitTabs.Size = New System.Drawing.Size(222, 246)
        '
        'mnuSupportingDocs
        '
        Me.mnuSupportingDocs.CheckOnClick = True
        Me.mnuSupportingDocs.Name = "mnuSupportingDocs"
        Me.mnuSupportingDocs.Size = New System.Drawing.Size(221, 22)
        Me.mnuSupportingDocs.Text = "Supporting Docs"
        '
        'mnuFunctionalActivity
        '
        Me.mnuFunctionalActivity.CheckOnClick = True
        Me.mnuFunctionalActivity.Name = "mnuFunctionalActivity"
        Me.mnuFunctionalActivity.Size = New System.Drawing.Size(221, 22)
        Me.mnuFunctionalActivity.Text = "Functional Activity"
        '
        'mnuObjectiveAssessment
        '
        Me.mnuObjectiveAssessment.CheckOnClick = True
        Me.mnuObjectiveAssessment.Name = "mnuObjectiveAssessment"
        Me.mnuObjectiveAssessment.Size = New System.Drawing.Size(221, 22)
        Me.mnuObjectiveAssessment.Text = "Objective Assessment"
        '
        'mnuGoals
        '
        Me.mnuGoals.CheckOnClick = True
        Me.mnuGoals.Name = "mnuGoals"
        Me.mnuGoals.Size = New System.Drawing.Size(221, 22)
        Me.mnuGoals.Text = "Goals"
        '
        'mnuPlan
        '
        Me.mnuPlan.CheckOnClick = True
        Me.mnuPlan.Name = "mnuPlan"
        Me.mnuPlan.Size = New System.Drawing.Size(221, 22)
        Me.mnuPlan.Text = "Plan"
        '
        'mnuNarrative
        '
        Me.mnuNarrative.CheckOnClick = True
        Me.mnuNarrative.Name = "mnuNarrative"
        Me.mnuNarrative.Size = New System.Drawing.Size(221, 22)
        Me.mnuNarrative.Text = "Narrative"
        '
        'mnuTodaysTreatment
        '
        Me.mnuTodaysTreatment.CheckOnClick = True
        Me.mnuTodaysTreatment.Name = "mnuTodaysTreatment"
        Me.mnuTodaysTreatment.Size = New System.Drawing.Size(221, 22)
        Me.mnuTodaysTreatment.Text = "Today's Treatment"
        '
        'mnuPreObjectiveAssessment
        '
        Me.mnuPreObjectiveAssessment.CheckOnClick = True
        Me.mnuPreObjectiveAssessment.Name = "mnuPreObjectiveAssessment"
        Me.mnuPreObjectiveAssessment.Size = New System.Drawing.Size(221, 22)
        Me.mnuPreObjectiveAssessment.Text = "Pre Objective Assessment"
        '
        'mnuPreFunctionalAssessment
        '
        Me.mnuPreFunctionalAssessment.CheckOnClick = True
        Me.mnuPreFunctionalAssessment.Name = "mnuPreFunctionalAssessment"
        Me.mnuPreFunctionalAssessment.Size = New System.Drawing.Size(221, 22)
        Me.mnuPreFunctionalAssessment.Text = "Pre Functional Assessment"
        '
        'mnuPostObjectiveAssessment
        '
        Me.mnuPostObjectiveAssessment.CheckOnClick = True
        Me.mnuPostObjectiveAssessment.Name = "mnuPostObjectiveAssessment"
        Me.mnuPostObjectiveAssessment.Size = New System.Drawing.Size(221, 22)
        Me.mnuPostObjectiveAssessment.Text = "Post Objective Assessment"
        '
        'mnuPostFunctionalAssessment
        '
        Me.mnuPostFunctionalAssessment.CheckOnClick = True
        Me.mnuPostFunctionalAssessment.Name = "mnuPostFunctionalAssessment"
        Me.mnuPostFunctionalAssessment.Size = New System.Drawing.Size(221, 22)
        Me.mnuPostFunctionalAssessment.Text = "Post Functional Assessment"
        '
        'tabSupportingDocs
        '
        Me.tabSupportingDocs.BackColor = System.Drawing.Color.Transparent
        Me.tabSupportingDocs.Controls.Add(Me.flxSupportingDocs)
        Me.tabSupportingDocs.Controls.Add(Me.tbrDocuments)
        Me.tabSupportingDocs.Location = New System.Drawing.Point(4, 22)
        Me.tabSupportingDocs.Name = "tabSupportingDocs"
        Me.tabSupportingDocs.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSupportingDocs.Size = New System.Drawing.Size(952, 345)
        Me.tabSupportingDocs.TabIndex = 0
        Me.tabSupportingDocs.Text = "Supporting Docs"
        Me.tabSupportingDocs.UseVisualStyleBackColor = True
        '
        'flxSupportingDocs
        '
        Me.flxSupportingDocs.AllowUserToAddRows = False
        Me.flxSupportingDocs.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxSupportingDocs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.flxSupportingDocs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxSupportingDocs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDocumentPrint, Me.colDocumentFile, Me.colDocumentName, Me.colDocumentDescription, Me.colDocumentType, Me.colDocumentStatus, Me.colDocumentUID})
        Me.flxSupportingDocs.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxSupportingDocs.DefaultCellStyle = DataGridViewCellStyle2
        Me.flxSupportingDocs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxSupportingDocs.Location = New System.Drawing.Point(3, 28)
        Me.flxSupportingDocs.Name = "flxSupportingDocs"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxSupportingDocs.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.flxSupportingDocs.RowHeadersWidth = 20
        Me.flxSupportingDocs.Size = New System.Drawing.Size(946, 314)
        Me.flxSupportingDocs.TabIndex = 106
        '
        'colDocumentPrint
        '
        Me.colDocumentPrint.HeaderText = "Print"
        Me.colDocumentPrint.Name = "colDocumentPrint"
        Me.colDocumentPrint.Width = 40
        '
        'colDocumentFile
        '
        Me.colDocumentFile.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDocumentFile.HeaderText = "File Name"
        Me.colDocumentFile.Name = "colDocumentFile"
        '
        'colDocumentName
        '
        Me.colDocumentName.HeaderText = "Name"
        Me.colDocumentName.Name = "colDocumentName"
        '
        'colDocumentDescription
        '
        Me.colDocumentDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDocumentDescription.HeaderText = "Description"
        Me.colDocumentDescription.Name = "colDocumentDescription"
        '
        'colDocumentType
        '
        Me.colDocumentType.HeaderText = "Document Type"
        Me.colDocumentType.Name = "colDocumentType"
        Me.colDocumentType.ReadOnly = True
        Me.colDocumentType.Width = 200
        '
        'colDocumentStatus
        '
        Me.colDocumentStatus.HeaderText = "Status"
        Me.colDocumentStatus.Name = "colDocumentStatus"
        Me.colDocumentStatus.ReadOnly = True
        Me.colDocumentStatus.Visible = False
        '
        'colDocumentUID
        '
        Me.colDocumentUID.HeaderText = "UID"
        Me.colDocumentUID.Name = "colDocumentUID"
        Me.colDocumentUID.ReadOnly = True
        Me.colDocumentUID.Visible = False
        '
        'ctxColumnDetails
        '
        Me.ctxColumnDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColumnDetailsToolStripMenuItem})
        Me.ctxColumnDetails.Name = "ctxColumnDetails"
        Me.ctxColumnDetails.Size = New System.Drawing.Size(156, 26)
        '
        'ColumnDetailsToolStripMenuItem
        '
        Me.ColumnDetailsToolStripMenuItem.Name = "ColumnDetailsToolStripMenuItem"
        Me.ColumnDetailsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ColumnDetailsToolStripMenuItem.Text = "Column Details"
        '
        'tbrDocuments
        '
        Me.tbrDocuments.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddDocument, Me.ToolStripButton1, Me.cmdRemoveDoc})
        Me.tbrDocuments.Location = New System.Drawing.Point(3, 3)
        Me.tbrDocuments.Name = "tbrDocuments"
        Me.tbrDocuments.Size = New System.Drawing.Size(946, 25)
        Me.tbrDocuments.TabIndex = 104
        '
        'tabFunctionalActivity
        '
        Me.tabFunctionalActivity.BackColor = System.Drawing.Color.Transparent
        Me.tabFunctionalActivity.Controls.Add(Me.flxActivity)
        Me.tabFunctionalActivity.Controls.Add(Me.tbrFA)
        Me.tabFunctionalActivity.Location = New System.Drawing.Point(4, 22)
        Me.tabFunctionalActivity.Name = "tabFunctionalActivity"
        Me.tabFunctionalActivity.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFunctionalActivity.Size = New System.Drawing.Size(952, 345)
        Me.tabFunctionalActivity.TabIndex = 1
        Me.tabFunctionalActivity.Tag = "FA"
        Me.tabFunctionalActivity.Text = "Functional Activity"
        Me.tabFunctionalActivity.UseVisualStyleBackColor = True
        '
        'flxActivity
        '
        Me.flxActivity.AllowUserToOrderColumns = True
        Me.flxActivity.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxActivity.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.flxActivity.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxActivity.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxActivity.DefaultCellStyle = DataGridViewCellStyle5
        Me.flxActivity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxActivity.Location = New System.Drawing.Point(3, 28)
        Me.flxActivity.Name = "flxActivity"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxActivity.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxActivity.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.flxActivity.Size = New System.Drawing.Size(946, 314)
        Me.flxActivity.TabIndex = 0
        '
        'tbrFA
        '
        Me.tbrFA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdInsertFArow, Me.ToolStripButton2, Me.cmdRemoveAct})
        Me.tbrFA.Location = New System.Drawing.Point(3, 3)
        Me.tbrFA.Name = "tbrFA"
        Me.tbrFA.Size = New System.Drawing.Size(946, 25)
        Me.tbrFA.TabIndex = 196
        '
        'tabOA
        '
        Me.tabOA.BackColor = System.Drawing.Color.Transparent
        Me.tabOA.Controls.Add(Me.flxObjectiveAssessment)
        Me.tabOA.Controls.Add(Me.tbrOA)
        Me.tabOA.Location = New System.Drawing.Point(4, 22)
        Me.tabOA.Name = "tabOA"
        Me.tabOA.Size = New System.Drawing.Size(952, 345)
        Me.tabOA.TabIndex = 2
        Me.tabOA.Tag = "OA"
        Me.tabOA.Text = "Objective Assessment"
        Me.tabOA.UseVisualStyleBackColor = True
        '
        'flxObjectiveAssessment
        '
        Me.flxObjectiveAssessment.AllowUserToOrderColumns = True
        Me.flxObjectiveAssessment.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxObjectiveAssessment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.flxObjectiveAssessment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxObjectiveAssessment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAssessmentItem, Me.colLookupAssessment, Me.colRecheck, Me.colGoal, Me.colCurrentValue, Me.colNumpick, Me.colComments})
        Me.flxObjectiveAssessment.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxObjectiveAssessment.DefaultCellStyle = DataGridViewCellStyle9
        Me.flxObjectiveAssessment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxObjectiveAssessment.Location = New System.Drawing.Point(0, 25)
        Me.flxObjectiveAssessment.Name = "flxObjectiveAssessment"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxObjectiveAssessment.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxObjectiveAssessment.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.flxObjectiveAssessment.Size = New System.Drawing.Size(952, 320)
        Me.flxObjectiveAssessment.TabIndex = 1
        '
        'colAssessmentItem
        '
        Me.colAssessmentItem.HeaderText = "Assessment Item"
        Me.colAssessmentItem.Name = "colAssessmentItem"
        Me.colAssessmentItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAssessmentItem.Width = 200
        '
        'colLookupAssessment
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.NullValue = "..."
        Me.colLookupAssessment.DefaultCellStyle = DataGridViewCellStyle12
        Me.colLookupAssessment.HeaderText = "..."
        Me.colLookupAssessment.Name = "colLookupAssessment"
        Me.colLookupAssessment.Width = 30
        '
        'colRecheck
        '
        Me.colRecheck.HeaderText = "Recheck"
        Me.colRecheck.Name = "colRecheck"
        Me.colRecheck.Width = 60
        '
        'colGoal
        '
        Me.colGoal.HeaderText = "Goal"
        Me.colGoal.Name = "colGoal"
        Me.colGoal.Width = 60
        '
        'colCurrentValue
        '
        Me.colCurrentValue.HeaderText = "Current Value"
        Me.colCurrentValue.Name = "colCurrentValue"
        Me.colCurrentValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colCurrentValue.Width = 200
        '
        'colNumpick
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.NullValue = "#"
        Me.colNumpick.DefaultCellStyle = DataGridViewCellStyle13
        Me.colNumpick.HeaderText = "#"
        Me.colNumpick.Name = "colNumpick"
        Me.colNumpick.Width = 30
        '
        'colComments
        '
        Me.colComments.HeaderText = "Comments"
        Me.colComments.Name = "colComments"
        Me.colComments.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colComments.Width = 200
        '
        'tbrOA
        '
        Me.tbrOA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdInsertOARow, Me.ToolStripButton3, Me.cmdRemoveOARow, Me.cmdOARowDown, Me.cmdOARowUp})
        Me.tbrOA.Location = New System.Drawing.Point(0, 0)
        Me.tbrOA.Name = "tbrOA"
        Me.tbrOA.Size = New System.Drawing.Size(952, 25)
        Me.tbrOA.TabIndex = 197
        '
        'tabGoals
        '
        Me.tabGoals.BackColor = System.Drawing.Color.Transparent
        Me.tabGoals.Controls.Add(Me.GroupBox5)
        Me.tabGoals.Controls.Add(Me.GroupBox4)
        Me.tabGoals.Location = New System.Drawing.Point(4, 22)
        Me.tabGoals.Name = "tabGoals"
        Me.tabGoals.Size = New System.Drawing.Size(952, 345)
        Me.tabGoals.TabIndex = 3
        Me.tabGoals.Tag = "GOALS"
        Me.tabGoals.Text = "Goals"
        Me.tabGoals.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.flxLTGoals)
        Me.GroupBox5.Controls.Add(Me.tbrLTGoals)
        Me.GroupBox5.Location = New System.Drawing.Point(14, 176)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(841, 163)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Long Term Goals"
        '
        'flxLTGoals
        '
        Me.flxLTGoals.AllowUserToOrderColumns = True
        Me.flxLTGoals.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxLTGoals.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.flxLTGoals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxLTGoals.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxLTGoals.DefaultCellStyle = DataGridViewCellStyle15
        Me.flxLTGoals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxLTGoals.Location = New System.Drawing.Point(3, 41)
        Me.flxLTGoals.Name = "flxLTGoals"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxLTGoals.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxLTGoals.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.flxLTGoals.Size = New System.Drawing.Size(835, 119)
        Me.flxLTGoals.TabIndex = 0
        '
        'tbrLTGoals
        '
        Me.tbrLTGoals.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdInsertLTGoalRow, Me.ToolStripButton5, Me.cmdRemoveLTGoalRow})
        Me.tbrLTGoals.Location = New System.Drawing.Point(3, 16)
        Me.tbrLTGoals.Name = "tbrLTGoals"
        Me.tbrLTGoals.Size = New System.Drawing.Size(835, 25)
        Me.tbrLTGoals.TabIndex = 197
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.flxSTGoals)
        Me.GroupBox4.Controls.Add(Me.tbrSTGoals)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(842, 155)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Short Term Goals"
        '
        'flxSTGoals
        '
        Me.flxSTGoals.AllowUserToOrderColumns = True
        Me.flxSTGoals.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxSTGoals.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.flxSTGoals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxSTGoals.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxSTGoals.DefaultCellStyle = DataGridViewCellStyle19
        Me.flxSTGoals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxSTGoals.Location = New System.Drawing.Point(3, 41)
        Me.flxSTGoals.Name = "flxSTGoals"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxSTGoals.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxSTGoals.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.flxSTGoals.Size = New System.Drawing.Size(836, 111)
        Me.flxSTGoals.TabIndex = 0
        '
        'tbrSTGoals
        '
        Me.tbrSTGoals.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdInsertSTGoalRow, Me.ToolStripButton4, Me.cmdRemoveSTGoalRow})
        Me.tbrSTGoals.Location = New System.Drawing.Point(3, 16)
        Me.tbrSTGoals.Name = "tbrSTGoals"
        Me.tbrSTGoals.Size = New System.Drawing.Size(836, 25)
        Me.tbrSTGoals.TabIndex = 197
        '
        'tabPlan
        '
        Me.tabPlan.BackColor = System.Drawing.Color.Transparent
        Me.tabPlan.Controls.Add(Me.flxPlan)
        Me.tabPlan.Controls.Add(Me.tbrPlan)
        Me.tabPlan.Location = New System.Drawing.Point(4, 22)
        Me.tabPlan.Name = "tabPlan"
        Me.tabPlan.Size = New System.Drawing.Size(952, 345)
        Me.tabPlan.TabIndex = 4
        Me.tabPlan.Tag = "PLAN"
        Me.tabPlan.Text = "Plan"
        Me.tabPlan.UseVisualStyleBackColor = True
        '
        'tbrPlan
        '
        Me.tbrPlan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPlanInsertRow, Me.ToolStripButton6, Me.cmdPlanRemoveRow})
        Me.tbrPlan.Location = New System.Drawing.Point(0, 0)
        Me.tbrPlan.Name = "tbrPlan"
        Me.tbrPlan.Size = New System.Drawing.Size(952, 25)
        Me.tbrPlan.TabIndex = 197
        '
        'flxPlan
        '
        Me.flxPlan.AllowUserToOrderColumns = True
        Me.flxPlan.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPlan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.flxPlan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPlan.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxPlan.DefaultCellStyle = DataGridViewCellStyle23
        Me.flxPlan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxPlan.Location = New System.Drawing.Point(0, 0)
        Me.flxPlan.Name = "flxPlan"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPlan.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPlan.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.flxPlan.Size = New System.Drawing.Size(952, 345)
        Me.flxPlan.TabIndex = 0
        '
        'tabNarrative
        '
        Me.tabNarrative.BackColor = System.Drawing.Color.Transparent
        Me.tabNarrative.Controls.Add(Me.pnlPicklist)
        Me.tabNarrative.Controls.Add(Me.txtNarrative)
        Me.tabNarrative.Controls.Add(Me.rtbCopy)
        Me.tabNarrative.Controls.Add(Me.txtPreviewNarrative)
        Me.tabNarrative.Location = New System.Drawing.Point(4, 22)
        Me.tabNarrative.Name = "tabNarrative"
        Me.tabNarrative.Size = New System.Drawing.Size(952, 345)
        Me.tabNarrative.TabIndex = 5
        Me.tabNarrative.Tag = "NARRATIVE"
        Me.tabNarrative.Text = "Narrative"
        Me.tabNarrative.UseVisualStyleBackColor = True
        '
        'pnlPicklist
        '
        Me.pnlPicklist.Controls.Add(Me.flxPicklist)
        Me.pnlPicklist.Controls.Add(Me.tbrPicklist)
        Me.pnlPicklist.Location = New System.Drawing.Point(-1333, 48)
        Me.pnlPicklist.Name = "pnlPicklist"
        Me.pnlPicklist.Size = New System.Drawing.Size(256, 170)
        Me.pnlPicklist.TabIndex = 45
        '
        'flxPicklist
        '
        Me.flxPicklist.AllowUserToAddRows = False
        Me.flxPicklist.AllowUserToDeleteRows = False
        Me.flxPicklist.BackgroundColor = System.Drawing.Color.White
        Me.flxPicklist.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPicklist.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.flxPicklist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPicklist.ColumnHeadersVisible = False
        Me.flxPicklist.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPicklistSelect, Me.Item})
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxPicklist.DefaultCellStyle = DataGridViewCellStyle27
        Me.flxPicklist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxPicklist.Location = New System.Drawing.Point(0, 0)
        Me.flxPicklist.MultiSelect = False
        Me.flxPicklist.Name = "flxPicklist"
        Me.flxPicklist.ReadOnly = True
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPicklist.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.flxPicklist.RowHeadersVisible = False
        Me.flxPicklist.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxPicklist.Size = New System.Drawing.Size(256, 145)
        Me.flxPicklist.TabIndex = 66
        '
        'colPicklistSelect
        '
        Me.colPicklistSelect.HeaderText = "Select"
        Me.colPicklistSelect.Name = "colPicklistSelect"
        Me.colPicklistSelect.ReadOnly = True
        Me.colPicklistSelect.Width = 25
        '
        'Item
        '
        Me.Item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Item.HeaderText = "List Item"
        Me.Item.Name = "Item"
        Me.Item.ReadOnly = True
        '
        'tbrPicklist
        '
        Me.tbrPicklist.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrPicklist.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPicklistCancel, Me.cmdPicklistOK, Me.cmdPicklistMultiSelect})
        Me.tbrPicklist.Location = New System.Drawing.Point(0, 145)
        Me.tbrPicklist.Name = "tbrPicklist"
        Me.tbrPicklist.Size = New System.Drawing.Size(256, 25)
        Me.tbrPicklist.TabIndex = 1
        Me.tbrPicklist.Text = "ToolStrip3"
        '
        'txtNarrative
        '
        Me.txtNarrative.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNarrative.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNarrative.Location = New System.Drawing.Point(0, 0)
        Me.txtNarrative.Name = "txtNarrative"
        Me.txtNarrative.Size = New System.Drawing.Size(952, 345)
        Me.txtNarrative.TabIndex = 44
        Me.txtNarrative.Text = ""
        '
        'rtbCopy
        '
        Me.rtbCopy.Location = New System.Drawing.Point(-1333, 317)
        Me.rtbCopy.Name = "rtbCopy"
        Me.rtbCopy.Size = New System.Drawing.Size(80, 58)
        Me.rtbCopy.TabIndex = 80
        Me.rtbCopy.Text = ""
        Me.rtbCopy.Visible = False
        '
        'txtPreviewNarrative
        '
        Me.txtPreviewNarrative.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreviewNarrative.Location = New System.Drawing.Point(-1333, 107)
        Me.txtPreviewNarrative.Name = "txtPreviewNarrative"
        Me.txtPreviewNarrative.Size = New System.Drawing.Size(314, 177)
        Me.txtPreviewNarrative.TabIndex = 47
        Me.txtPreviewNarrative.Text = ""
        '
        'tabTodaysRx
        '
        Me.tabTodaysRx.BackColor = System.Drawing.Color.Transparent
        Me.tabTodaysRx.Controls.Add(Me.tabsTreatment)
        Me.tabTodaysRx.Location = New System.Drawing.Point(4, 22)
        Me.tabTodaysRx.Name = "tabTodaysRx"
        Me.tabTodaysRx.Size = New System.Drawing.Size(952, 345)
        Me.tabTodaysRx.TabIndex = 6
        Me.tabTodaysRx.Tag = "TODAY"
        Me.tabTodaysRx.Text = "Today's Treatment"
        Me.tabTodaysRx.UseVisualStyleBackColor = True
        '
        'tabsTreatment
        '
        Me.tabsTreatment.AllowDrop = True
        Me.tabsTreatment.ContextMenuStrip = Me.ctxMnuTodaysTreatment
        Me.tabsTreatment.Controls.Add(Me.tabTreatment)
        Me.tabsTreatment.Controls.Add(Me.tabGym)
        Me.tabsTreatment.Controls.Add(Me.tabHome)
        Me.tabsTreatment.Controls.Add(Me.tabTherex)
        Me.tabsTreatment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabsTreatment.Location = New System.Drawing.Point(0, 0)
        Me.tabsTreatment.Name = "tabsTreatment"
        Me.tabsTreatment.SelectedIndex = 0
        Me.tabsTreatment.Size = New System.Drawing.Size(952, 345)
        Me.tabsTreatment.TabIndex = 86
        '
        'ctxMnuTodaysTreatment
        '
        Me.ctxMnuTodaysTreatment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTreatments, Me.mnuGymProgram, Me.mnuHomeProgram, Me.mnuTherex})
        Me.ctxMnuTodaysTreatment.Name = "ContextMenuStrip1"
        Me.ctxMnuTodaysTreatment.Size = New System.Drawing.Size(187, 92)
        '
        'mnuTreatments
        '
        Me.mnuTreatments.CheckOnClick = True
        Me.mnuTreatments.Name = "mnuTreatments"
        Me.mnuTreatments.Size = New System.Drawing.Size(186, 22)
        Me.mnuTreatments.Text = "Treatments"
        '
        'mnuGymProgram
        '
        Me.mnuGymProgram.CheckOnClick = True
        Me.mnuGymProgram.Name = "mnuGymProgram"
        Me.mnuGymProgram.Size = New System.Drawing.Size(186, 22)
        Me.mnuGymProgram.Text = "Gym Program"
        '
        'mnuHomeProgram
        '
        Me.mnuHomeProgram.CheckOnClick = True
        Me.mnuHomeProgram.Name = "mnuHomeProgram"
        Me.mnuHomeProgram.Size = New System.Drawing.Size(186, 22)
        Me.mnuHomeProgram.Text = "Home Program"
        '
        'mnuTherex
        '
        Me.mnuTherex.CheckOnClick = True
        Me.mnuTherex.Name = "mnuTherex"
        Me.mnuTherex.Size = New System.Drawing.Size(186, 22)
        Me.mnuTherex.Text = "Therapuetic Exercises"
        '
        'tabTreatment
        '
        Me.tabTreatment.Controls.Add(Me.flxTreatment)
        Me.tabTreatment.Controls.Add(Me.tbrTreatments)
        Me.tabTreatment.Location = New System.Drawing.Point(4, 22)
        Me.tabTreatment.Name = "tabTreatment"
        Me.tabTreatment.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTreatment.Size = New System.Drawing.Size(944, 319)
        Me.tabTreatment.TabIndex = 0
        Me.tabTreatment.Text = "Treatments"
        Me.tabTreatment.UseVisualStyleBackColor = True
        '
        'flxTreatment
        '
        Me.flxTreatment.AllowUserToOrderColumns = True
        Me.flxTreatment.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxTreatment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.flxTreatment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxTreatment.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxTreatment.DefaultCellStyle = DataGridViewCellStyle30
        Me.flxTreatment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxTreatment.Location = New System.Drawing.Point(3, 28)
        Me.flxTreatment.Name = "flxTreatment"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxTreatment.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxTreatment.RowsDefaultCellStyle = DataGridViewCellStyle32
        Me.flxTreatment.Size = New System.Drawing.Size(938, 288)
        Me.flxTreatment.TabIndex = 45
        '
        'tbrTreatments
        '
        Me.tbrTreatments.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddEditTreatment, Me.ToolStripButton7, Me.cmdRemoveTreatment})
        Me.tbrTreatments.Location = New System.Drawing.Point(3, 3)
        Me.tbrTreatments.Name = "tbrTreatments"
        Me.tbrTreatments.Size = New System.Drawing.Size(938, 25)
        Me.tbrTreatments.TabIndex = 105
        '
        'tabGym
        '
        Me.tabGym.Controls.Add(Me.flxGym)
        Me.tabGym.Controls.Add(Me.tbrGym)
        Me.tabGym.Location = New System.Drawing.Point(4, 22)
        Me.tabGym.Name = "tabGym"
        Me.tabGym.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGym.Size = New System.Drawing.Size(944, 319)
        Me.tabGym.TabIndex = 1
        Me.tabGym.Text = "Gym Program Log"
        Me.tabGym.UseVisualStyleBackColor = True
        '
        'flxGym
        '
        Me.flxGym.AllowUserToOrderColumns = True
        Me.flxGym.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxGym.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.flxGym.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxGym.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxGym.DefaultCellStyle = DataGridViewCellStyle34
        Me.flxGym.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxGym.Location = New System.Drawing.Point(3, 28)
        Me.flxGym.Name = "flxGym"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxGym.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxGym.RowsDefaultCellStyle = DataGridViewCellStyle36
        Me.flxGym.Size = New System.Drawing.Size(938, 288)
        Me.flxGym.TabIndex = 46
        '
        'tbrGym
        '
        Me.tbrGym.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdInsertGym, Me.ToolStripButton8, Me.cmdRemoveGym})
        Me.tbrGym.Location = New System.Drawing.Point(3, 3)
        Me.tbrGym.Name = "tbrGym"
        Me.tbrGym.Size = New System.Drawing.Size(938, 25)
        Me.tbrGym.TabIndex = 106
        '
        'tabHome
        '
        Me.tabHome.Controls.Add(Me.flxHome)
        Me.tabHome.Controls.Add(Me.tbrHome)
        Me.tabHome.Location = New System.Drawing.Point(4, 22)
        Me.tabHome.Name = "tabHome"
        Me.tabHome.Padding = New System.Windows.Forms.Padding(3)
        Me.tabHome.Size = New System.Drawing.Size(944, 319)
        Me.tabHome.TabIndex = 2
        Me.tabHome.Text = "Home Program Log"
        Me.tabHome.UseVisualStyleBackColor = True
        '
        'flxHome
        '
        Me.flxHome.AllowUserToOrderColumns = True
        Me.flxHome.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxHome.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.flxHome.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxHome.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxHome.DefaultCellStyle = DataGridViewCellStyle38
        Me.flxHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxHome.Location = New System.Drawing.Point(3, 28)
        Me.flxHome.Name = "flxHome"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxHome.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxHome.RowsDefaultCellStyle = DataGridViewCellStyle40
        Me.flxHome.Size = New System.Drawing.Size(938, 288)
        Me.flxHome.TabIndex = 47
        '
        'tbrHome
        '
        Me.tbrHome.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddHome, Me.ToolStripButton9, Me.cmdRemoveHome})
        Me.tbrHome.Location = New System.Drawing.Point(3, 3)
        Me.tbrHome.Name = "tbrHome"
        Me.tbrHome.Size = New System.Drawing.Size(938, 25)
        Me.tbrHome.TabIndex = 106
        '
        'tabTherex
        '
        Me.tabTherex.Controls.Add(Me.flxTherex)
        Me.tabTherex.Controls.Add(Me.tbrTherex)
        Me.tabTherex.Location = New System.Drawing.Point(4, 22)
        Me.tabTherex.Name = "tabTherex"
        Me.tabTherex.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTherex.Size = New System.Drawing.Size(944, 319)
        Me.tabTherex.TabIndex = 3
        Me.tabTherex.Text = "Therapeutic Exercise Log"
        Me.tabTherex.UseVisualStyleBackColor = True
        '
        'flxTherex
        '
        Me.flxTherex.AllowUserToOrderColumns = True
        Me.flxTherex.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxTherex.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.flxTherex.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxTherex.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxTherex.DefaultCellStyle = DataGridViewCellStyle42
        Me.flxTherex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxTherex.Location = New System.Drawing.Point(3, 26)
        Me.flxTherex.Name = "flxTherex"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxTherex.RowHeadersDefaultCellStyle = DataGridViewCellStyle43
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxTherex.RowsDefaultCellStyle = DataGridViewCellStyle44
        Me.flxTherex.Size = New System.Drawing.Size(938, 290)
        Me.flxTherex.TabIndex = 47
        '
        'tbrTherex
        '
        Me.tbrTherex.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddTherex, Me.ToolStripButton10, Me.cmdRemoveTherex})
        Me.tbrTherex.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tbrTherex.Location = New System.Drawing.Point(3, 3)
        Me.tbrTherex.Name = "tbrTherex"
        Me.tbrTherex.Size = New System.Drawing.Size(938, 23)
        Me.tbrTherex.TabIndex = 106
        '
        'tabPreOA
        '
        Me.tabPreOA.BackColor = System.Drawing.Color.Transparent
        Me.tabPreOA.Controls.Add(Me.flxPreOA)
        Me.tabPreOA.Controls.Add(Me.tbrPreOA)
        Me.tabPreOA.Location = New System.Drawing.Point(4, 22)
        Me.tabPreOA.Name = "tabPreOA"
        Me.tabPreOA.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPreOA.Size = New System.Drawing.Size(952, 345)
        Me.tabPreOA.TabIndex = 7
        Me.tabPreOA.Tag = "PREOA"
        Me.tabPreOA.Text = "Pre Objective Assessment"
        Me.tabPreOA.ToolTipText = "Pre-Session Objective Assessment"
        Me.tabPreOA.UseVisualStyleBackColor = True
        '
        'flxPreOA
        '
        Me.flxPreOA.AllowUserToOrderColumns = True
        Me.flxPreOA.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPreOA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.flxPreOA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPreOA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewButtonColumn1, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn2, Me.DataGridViewButtonColumn2, Me.DataGridViewTextBoxColumn3})
        Me.flxPreOA.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxPreOA.DefaultCellStyle = DataGridViewCellStyle46
        Me.flxPreOA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxPreOA.Location = New System.Drawing.Point(3, 28)
        Me.flxPreOA.Name = "flxPreOA"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPreOA.RowHeadersDefaultCellStyle = DataGridViewCellStyle47
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPreOA.RowsDefaultCellStyle = DataGridViewCellStyle48
        Me.flxPreOA.Size = New System.Drawing.Size(946, 314)
        Me.flxPreOA.TabIndex = 43
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Assessment Item"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewTextBoxColumn1.Width = 200
        '
        'DataGridViewButtonColumn1
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.NullValue = "..."
        Me.DataGridViewButtonColumn1.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewButtonColumn1.HeaderText = "..."
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.Width = 30
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Recheck"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Width = 60
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Goal"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Current Value"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewButtonColumn2
        '
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.NullValue = "#"
        Me.DataGridViewButtonColumn2.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewButtonColumn2.HeaderText = "#"
        Me.DataGridViewButtonColumn2.Name = "DataGridViewButtonColumn2"
        Me.DataGridViewButtonColumn2.Width = 30
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Comments"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 200
        '
        'tbrPreOA
        '
        Me.tbrPreOA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPreOAInsertRow, Me.ToolStripButton11, Me.cmdPreOARemoveRow})
        Me.tbrPreOA.Location = New System.Drawing.Point(3, 3)
        Me.tbrPreOA.Name = "tbrPreOA"
        Me.tbrPreOA.Size = New System.Drawing.Size(946, 25)
        Me.tbrPreOA.TabIndex = 197
        '
        'tabPreFA
        '
        Me.tabPreFA.BackColor = System.Drawing.Color.Transparent
        Me.tabPreFA.Controls.Add(Me.flxPreFA)
        Me.tabPreFA.Controls.Add(Me.tbrPreFA)
        Me.tabPreFA.Location = New System.Drawing.Point(4, 22)
        Me.tabPreFA.Name = "tabPreFA"
        Me.tabPreFA.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPreFA.Size = New System.Drawing.Size(952, 345)
        Me.tabPreFA.TabIndex = 8
        Me.tabPreFA.Tag = "PREFA"
        Me.tabPreFA.Text = "Pre Functional Assessment"
        Me.tabPreFA.ToolTipText = "Pre-Session Functional Asessment"
        Me.tabPreFA.UseVisualStyleBackColor = True
        '
        'flxPreFA
        '
        Me.flxPreFA.AllowUserToOrderColumns = True
        Me.flxPreFA.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPreFA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.flxPreFA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPreFA.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxPreFA.DefaultCellStyle = DataGridViewCellStyle52
        Me.flxPreFA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxPreFA.Location = New System.Drawing.Point(3, 28)
        Me.flxPreFA.Name = "flxPreFA"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle53.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPreFA.RowHeadersDefaultCellStyle = DataGridViewCellStyle53
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPreFA.RowsDefaultCellStyle = DataGridViewCellStyle54
        Me.flxPreFA.Size = New System.Drawing.Size(946, 314)
        Me.flxPreFA.TabIndex = 187
        '
        'tbrPreFA
        '
        Me.tbrPreFA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPreFAInsertRow, Me.ToolStripButton12, Me.cmdPreFARemoveRow})
        Me.tbrPreFA.Location = New System.Drawing.Point(3, 3)
        Me.tbrPreFA.Name = "tbrPreFA"
        Me.tbrPreFA.Size = New System.Drawing.Size(946, 25)
        Me.tbrPreFA.TabIndex = 197
        '
        'tabPostOA
        '
        Me.tabPostOA.BackColor = System.Drawing.Color.Transparent
        Me.tabPostOA.Controls.Add(Me.flxPostOA)
        Me.tabPostOA.Controls.Add(Me.tbrPostOA)
        Me.tabPostOA.Location = New System.Drawing.Point(4, 22)
        Me.tabPostOA.Name = "tabPostOA"
        Me.tabPostOA.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPostOA.Size = New System.Drawing.Size(952, 345)
        Me.tabPostOA.TabIndex = 9
        Me.tabPostOA.Tag = "POSTOA"
        Me.tabPostOA.Text = "Post Objective Assessment"
        Me.tabPostOA.ToolTipText = "Post Session Objective Assessment"
        Me.tabPostOA.UseVisualStyleBackColor = True
        '
        'flxPostOA
        '
        Me.flxPostOA.AllowUserToOrderColumns = True
        Me.flxPostOA.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle55.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle55.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPostOA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle55
        Me.flxPostOA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPostOA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewButtonColumn3, Me.DataGridViewCheckBoxColumn3, Me.DataGridViewCheckBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewButtonColumn4, Me.DataGridViewTextBoxColumn6})
        Me.flxPostOA.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle56.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle56.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxPostOA.DefaultCellStyle = DataGridViewCellStyle56
        Me.flxPostOA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxPostOA.Location = New System.Drawing.Point(3, 28)
        Me.flxPostOA.Name = "flxPostOA"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle57.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle57.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPostOA.RowHeadersDefaultCellStyle = DataGridViewCellStyle57
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPostOA.RowsDefaultCellStyle = DataGridViewCellStyle58
        Me.flxPostOA.Size = New System.Drawing.Size(946, 314)
        Me.flxPostOA.TabIndex = 43
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Assessment Item"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 200
        '
        'DataGridViewButtonColumn3
        '
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle59.NullValue = "..."
        Me.DataGridViewButtonColumn3.DefaultCellStyle = DataGridViewCellStyle59
        Me.DataGridViewButtonColumn3.HeaderText = "..."
        Me.DataGridViewButtonColumn3.Name = "DataGridViewButtonColumn3"
        Me.DataGridViewButtonColumn3.Width = 30
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.HeaderText = "Recheck"
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.Width = 60
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.HeaderText = "Goal"
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Current Value"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'DataGridViewButtonColumn4
        '
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle60.NullValue = "#"
        Me.DataGridViewButtonColumn4.DefaultCellStyle = DataGridViewCellStyle60
        Me.DataGridViewButtonColumn4.HeaderText = "#"
        Me.DataGridViewButtonColumn4.Name = "DataGridViewButtonColumn4"
        Me.DataGridViewButtonColumn4.Width = 30
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Comments"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 200
        '
        'tbrPostOA
        '
        Me.tbrPostOA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPostOAInsertRow, Me.ToolStripButton13, Me.cmdPostOARemoveRow})
        Me.tbrPostOA.Location = New System.Drawing.Point(3, 3)
        Me.tbrPostOA.Name = "tbrPostOA"
        Me.tbrPostOA.Size = New System.Drawing.Size(946, 25)
        Me.tbrPostOA.TabIndex = 197
        '
        'tabPostFA
        '
        Me.tabPostFA.BackColor = System.Drawing.Color.Transparent
        Me.tabPostFA.Controls.Add(Me.flxPostFA)
        Me.tabPostFA.Controls.Add(Me.tbrPostFA)
        Me.tabPostFA.Location = New System.Drawing.Point(4, 22)
        Me.tabPostFA.Name = "tabPostFA"
        Me.tabPostFA.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPostFA.Size = New System.Drawing.Size(952, 345)
        Me.tabPostFA.TabIndex = 10
        Me.tabPostFA.Tag = "POSTFA"
        Me.tabPostFA.Text = "Post Functional Assessment"
        Me.tabPostFA.ToolTipText = "Post Session Functional Assessment"
        Me.tabPostFA.UseVisualStyleBackColor = True
        '
        'flxPostFA
        '
        Me.flxPostFA.AllowUserToOrderColumns = True
        Me.flxPostFA.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle61.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle61.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle61.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle61.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle61.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPostFA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle61
        Me.flxPostFA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPostFA.ContextMenuStrip = Me.ctxColumnDetails
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle62.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle62.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxPostFA.DefaultCellStyle = DataGridViewCellStyle62
        Me.flxPostFA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxPostFA.Location = New System.Drawing.Point(3, 28)
        Me.flxPostFA.Name = "flxPostFA"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle63.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle63.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPostFA.RowHeadersDefaultCellStyle = DataGridViewCellStyle63
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxPostFA.RowsDefaultCellStyle = DataGridViewCellStyle64
        Me.flxPostFA.Size = New System.Drawing.Size(946, 314)
        Me.flxPostFA.TabIndex = 1
        '
        'tbrPostFA
        '
        Me.tbrPostFA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPostFAInsertRow, Me.ToolStripButton14, Me.cmdPostFARemoveRow})
        Me.tbrPostFA.Location = New System.Drawing.Point(3, 3)
        Me.tbrPostFA.Name = "tbrPostFA"
        Me.tbrPostFA.Size = New System.Drawing.Size(946, 25)
        Me.tbrPostFA.TabIndex = 197
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblShowDesignFor, Me.cboVisitType})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(960, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'lblShowDesignFor
        '
        Me.lblShowDesignFor.Name = "lblShowDesignFor"
        Me.lblShowDesignFor.Size = New System.Drawing.Size(112, 22)
        Me.lblShowDesignFor.Text = "View the layout for: "
        '
        'cboVisitType
        '
        Me.cboVisitType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVisitType.Items.AddRange(New Object() {"All Visits", "Initial Visits", "Daily Notes", "Progress Reports compared to Initial Exams", "Porgress Reports compared to Progress Reports", "Discharge Reports compared to Initial Exams", "Discharge Reports compared to Progress Reports"})
        Me.cboVisitType.Name = "cboVisitType"
        Me.cboVisitType.Size = New System.Drawing.Size(121, 25)
        '
        'tbrBottom
        '
        Me.tbrBottom.AutoSize = False
        Me.tbrBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdOK, Me.ToolStripSeparator1, Me.ToolStripSeparator2})
        Me.tbrBottom.Location = New System.Drawing.Point(0, 396)
        Me.tbrBottom.Name = "tbrBottom"
        Me.tbrBottom.Size = New System.Drawing.Size(960, 30)
        Me.tbrBottom.TabIndex = 3
        Me.tbrBottom.Text = "ToolStrip2"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'cmdAddDocument
        '
        Me.cmdAddDocument.Image = My.Resources.Resources.add
        Me.cmdAddDocument.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddDocument.Name = "cmdAddDocument"
        Me.cmdAddDocument.Size = New System.Drawing.Size(95, 22)
        Me.cmdAddDocument.Text = "Add Column"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton1.Text = "Edit Column"
        '
        'cmdRemoveDoc
        '
        Me.cmdRemoveDoc.Image = My.Resources.Resources.delete
        Me.cmdRemoveDoc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveDoc.Name = "cmdRemoveDoc"
        Me.cmdRemoveDoc.Size = New System.Drawing.Size(116, 22)
        Me.cmdRemoveDoc.Text = "Remove Column"
        '
        'cmdInsertFArow
        '
        Me.cmdInsertFArow.Image = My.Resources.Resources.add
        Me.cmdInsertFArow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdInsertFArow.Name = "cmdInsertFArow"
        Me.cmdInsertFArow.Size = New System.Drawing.Size(95, 22)
        Me.cmdInsertFArow.Text = "Add Column"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton2.Text = "Edit Column"
        '
        'cmdRemoveAct
        '
        Me.cmdRemoveAct.Image = My.Resources.Resources.delete
        Me.cmdRemoveAct.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveAct.Name = "cmdRemoveAct"
        Me.cmdRemoveAct.Size = New System.Drawing.Size(116, 22)
        Me.cmdRemoveAct.Text = "Remove Column"
        '
        'cmdInsertOARow
        '
        Me.cmdInsertOARow.Image = My.Resources.Resources.add
        Me.cmdInsertOARow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdInsertOARow.Name = "cmdInsertOARow"
        Me.cmdInsertOARow.Size = New System.Drawing.Size(95, 22)
        Me.cmdInsertOARow.Text = "Add Column"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton3.Text = "Edit Column"
        '
        'cmdRemoveOARow
        '
        Me.cmdRemoveOARow.Image = My.Resources.Resources.delete
        Me.cmdRemoveOARow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveOARow.Name = "cmdRemoveOARow"
        Me.cmdRemoveOARow.Size = New System.Drawing.Size(96, 22)
        Me.cmdRemoveOARow.Text = "Remove Row"
        '
        'cmdOARowDown
        '
        Me.cmdOARowDown.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdOARowDown.Image = My.Resources.Resources.down
        Me.cmdOARowDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOARowDown.Name = "cmdOARowDown"
        Me.cmdOARowDown.Size = New System.Drawing.Size(117, 22)
        Me.cmdOARowDown.Text = "Move Row Down"
        '
        'cmdOARowUp
        '
        Me.cmdOARowUp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdOARowUp.Image = My.Resources.Resources.up
        Me.cmdOARowUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOARowUp.Name = "cmdOARowUp"
        Me.cmdOARowUp.Size = New System.Drawing.Size(101, 22)
        Me.cmdOARowUp.Text = "Move Row Up"
        '
        'cmdInsertLTGoalRow
        '
        Me.cmdInsertLTGoalRow.Image = My.Resources.Resources.add
        Me.cmdInsertLTGoalRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdInsertLTGoalRow.Name = "cmdInsertLTGoalRow"
        Me.cmdInsertLTGoalRow.Size = New System.Drawing.Size(95, 22)
        Me.cmdInsertLTGoalRow.Text = "Add Column"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton5.Text = "Edit Column"
        '
        'cmdRemoveLTGoalRow
        '
        Me.cmdRemoveLTGoalRow.Image = My.Resources.Resources.delete
        Me.cmdRemoveLTGoalRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveLTGoalRow.Name = "cmdRemoveLTGoalRow"
        Me.cmdRemoveLTGoalRow.Size = New System.Drawing.Size(96, 22)
        Me.cmdRemoveLTGoalRow.Text = "Remove Row"
        '
        'cmdInsertSTGoalRow
        '
        Me.cmdInsertSTGoalRow.Image = My.Resources.Resources.add
        Me.cmdInsertSTGoalRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdInsertSTGoalRow.Name = "cmdInsertSTGoalRow"
        Me.cmdInsertSTGoalRow.Size = New System.Drawing.Size(95, 22)
        Me.cmdInsertSTGoalRow.Text = "Add Column"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton4.Text = "Edit Column"
        '
        'cmdRemoveSTGoalRow
        '
        Me.cmdRemoveSTGoalRow.Image = My.Resources.Resources.delete
        Me.cmdRemoveSTGoalRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveSTGoalRow.Name = "cmdRemoveSTGoalRow"
        Me.cmdRemoveSTGoalRow.Size = New System.Drawing.Size(96, 22)
        Me.cmdRemoveSTGoalRow.Text = "Remove Row"
        '
        'cmdPlanInsertRow
        '
        Me.cmdPlanInsertRow.Image = My.Resources.Resources.add
        Me.cmdPlanInsertRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPlanInsertRow.Name = "cmdPlanInsertRow"
        Me.cmdPlanInsertRow.Size = New System.Drawing.Size(95, 22)
        Me.cmdPlanInsertRow.Text = "Add Column"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton6.Text = "Edit Column"
        '
        'cmdPlanRemoveRow
        '
        Me.cmdPlanRemoveRow.Image = My.Resources.Resources.delete
        Me.cmdPlanRemoveRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPlanRemoveRow.Name = "cmdPlanRemoveRow"
        Me.cmdPlanRemoveRow.Size = New System.Drawing.Size(96, 22)
        Me.cmdPlanRemoveRow.Text = "Remove Row"
        '
        'cmdPicklistCancel
        '
        Me.cmdPicklistCancel.Image = My.Resources.Resources.delete
        Me.cmdPicklistCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPicklistCancel.Name = "cmdPicklistCancel"
        Me.cmdPicklistCancel.Size = New System.Drawing.Size(63, 22)
        Me.cmdPicklistCancel.Text = "Cancel"
        '
        'cmdPicklistOK
        '
        Me.cmdPicklistOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdPicklistOK.Image = My.Resources.Resources.check_mark_32x32
        Me.cmdPicklistOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPicklistOK.Name = "cmdPicklistOK"
        Me.cmdPicklistOK.Size = New System.Drawing.Size(43, 22)
        Me.cmdPicklistOK.Text = "OK"
        '
        'cmdPicklistMultiSelect
        '
        Me.cmdPicklistMultiSelect.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdPicklistMultiSelect.Image = My.Resources.Resources.copy
        Me.cmdPicklistMultiSelect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPicklistMultiSelect.Name = "cmdPicklistMultiSelect"
        Me.cmdPicklistMultiSelect.Size = New System.Drawing.Size(91, 22)
        Me.cmdPicklistMultiSelect.Text = "Multi-Select"
        Me.cmdPicklistMultiSelect.ToolTipText = "Select Multiple Items"
        '
        'cmdAddEditTreatment
        '
        Me.cmdAddEditTreatment.Image = My.Resources.Resources.add
        Me.cmdAddEditTreatment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddEditTreatment.Name = "cmdAddEditTreatment"
        Me.cmdAddEditTreatment.Size = New System.Drawing.Size(95, 22)
        Me.cmdAddEditTreatment.Text = "Add Column"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton7.Text = "Edit Column"
        '
        'cmdRemoveTreatment
        '
        Me.cmdRemoveTreatment.Image = My.Resources.Resources.delete
        Me.cmdRemoveTreatment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveTreatment.Name = "cmdRemoveTreatment"
        Me.cmdRemoveTreatment.Size = New System.Drawing.Size(70, 22)
        Me.cmdRemoveTreatment.Text = "Remove"
        '
        'cmdInsertGym
        '
        Me.cmdInsertGym.Image = My.Resources.Resources.add
        Me.cmdInsertGym.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdInsertGym.Name = "cmdInsertGym"
        Me.cmdInsertGym.Size = New System.Drawing.Size(95, 22)
        Me.cmdInsertGym.Text = "Add Column"
        Me.cmdInsertGym.ToolTipText = "Add"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton8.Text = "Edit Column"
        '
        'cmdRemoveGym
        '
        Me.cmdRemoveGym.Image = My.Resources.Resources.delete
        Me.cmdRemoveGym.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveGym.Name = "cmdRemoveGym"
        Me.cmdRemoveGym.Size = New System.Drawing.Size(70, 22)
        Me.cmdRemoveGym.Text = "Remove"
        '
        'cmdAddHome
        '
        Me.cmdAddHome.Image = My.Resources.Resources.add
        Me.cmdAddHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddHome.Name = "cmdAddHome"
        Me.cmdAddHome.Size = New System.Drawing.Size(95, 22)
        Me.cmdAddHome.Text = "Add Column"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton9.Text = "Edit Column"
        '
        'cmdRemoveHome
        '
        Me.cmdRemoveHome.Image = My.Resources.Resources.delete
        Me.cmdRemoveHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveHome.Name = "cmdRemoveHome"
        Me.cmdRemoveHome.Size = New System.Drawing.Size(70, 22)
        Me.cmdRemoveHome.Text = "Remove"
        '
        'cmdAddTherex
        '
        Me.cmdAddTherex.Image = My.Resources.Resources.add
        Me.cmdAddTherex.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddTherex.Name = "cmdAddTherex"
        Me.cmdAddTherex.Size = New System.Drawing.Size(95, 20)
        Me.cmdAddTherex.Text = "Add Column"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(93, 20)
        Me.ToolStripButton10.Text = "Edit Column"
        '
        'cmdRemoveTherex
        '
        Me.cmdRemoveTherex.Image = My.Resources.Resources.delete
        Me.cmdRemoveTherex.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveTherex.Name = "cmdRemoveTherex"
        Me.cmdRemoveTherex.Size = New System.Drawing.Size(70, 20)
        Me.cmdRemoveTherex.Text = "Remove"
        '
        'cmdPreOAInsertRow
        '
        Me.cmdPreOAInsertRow.Image = My.Resources.Resources.add
        Me.cmdPreOAInsertRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPreOAInsertRow.Name = "cmdPreOAInsertRow"
        Me.cmdPreOAInsertRow.Size = New System.Drawing.Size(95, 22)
        Me.cmdPreOAInsertRow.Text = "Add Column"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton11.Text = "Edit Column"
        '
        'cmdPreOARemoveRow
        '
        Me.cmdPreOARemoveRow.Image = My.Resources.Resources.delete
        Me.cmdPreOARemoveRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPreOARemoveRow.Name = "cmdPreOARemoveRow"
        Me.cmdPreOARemoveRow.Size = New System.Drawing.Size(96, 22)
        Me.cmdPreOARemoveRow.Text = "Remove Row"
        '
        'cmdPreFAInsertRow
        '
        Me.cmdPreFAInsertRow.Image = My.Resources.Resources.add
        Me.cmdPreFAInsertRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPreFAInsertRow.Name = "cmdPreFAInsertRow"
        Me.cmdPreFAInsertRow.Size = New System.Drawing.Size(95, 22)
        Me.cmdPreFAInsertRow.Text = "Add Column"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton12.Text = "Edit Column"
        '
        'cmdPreFARemoveRow
        '
        Me.cmdPreFARemoveRow.Image = My.Resources.Resources.delete
        Me.cmdPreFARemoveRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPreFARemoveRow.Name = "cmdPreFARemoveRow"
        Me.cmdPreFARemoveRow.Size = New System.Drawing.Size(96, 22)
        Me.cmdPreFARemoveRow.Text = "Remove Row"
        '
        'cmdPostOAInsertRow
        '
        Me.cmdPostOAInsertRow.Image = My.Resources.Resources.add
        Me.cmdPostOAInsertRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPostOAInsertRow.Name = "cmdPostOAInsertRow"
        Me.cmdPostOAInsertRow.Size = New System.Drawing.Size(95, 22)
        Me.cmdPostOAInsertRow.Text = "Add Column"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton13.Text = "Edit Column"
        '
        'cmdPostOARemoveRow
        '
        Me.cmdPostOARemoveRow.Image = My.Resources.Resources.delete
        Me.cmdPostOARemoveRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPostOARemoveRow.Name = "cmdPostOARemoveRow"
        Me.cmdPostOARemoveRow.Size = New System.Drawing.Size(96, 22)
        Me.cmdPostOARemoveRow.Text = "Remove Row"
        '
        'cmdPostFAInsertRow
        '
        Me.cmdPostFAInsertRow.Image = My.Resources.Resources.add
        Me.cmdPostFAInsertRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPostFAInsertRow.Name = "cmdPostFAInsertRow"
        Me.cmdPostFAInsertRow.Size = New System.Drawing.Size(95, 22)
        Me.cmdPostFAInsertRow.Text = "Add Column"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Image = My.Resources.Resources.edit_32x32
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton14.Text = "Edit Column"
        '
        'cmdPostFARemoveRow
        '
        Me.cmdPostFARemoveRow.Image = My.Resources.Resources.delete
        Me.cmdPostFARemoveRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPostFARemoveRow.Name = "cmdPostFARemoveRow"
        Me.cmdPostFARemoveRow.Size = New System.Drawing.Size(96, 22)
        Me.cmdPostFARemoveRow.Text = "Remove Row"
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = False
        Me.cmdCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 27)
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdOK.AutoSize = False
        Me.cmdOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(100, 27)
        Me.cmdOK.Text = "&OK"
        '
        'frmTableLayouts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 426)
        Me.Controls.Add(Me.tabsVisit)
        Me.Controls.Add(Me.tbrBottom)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTableLayouts"
        Me.Text = "FlexTable Designer"
        Me.tabsVisit.ResumeLayout(False)
        Me.ctxShowVisitTabs.ResumeLayout(False)
        Me.tabSupportingDocs.ResumeLayout(False)
        Me.tabSupportingDocs.PerformLayout()
        CType(Me.flxSupportingDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxColumnDetails.ResumeLayout(False)
        Me.tbrDocuments.ResumeLayout(False)
        Me.tbrDocuments.PerformLayout()
        Me.tabFunctionalActivity.ResumeLayout(False)
        Me.tabFunctionalActivity.PerformLayout()
        CType(Me.flxActivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrFA.ResumeLayout(False)
        Me.tbrFA.PerformLayout()
        Me.tabOA.ResumeLayout(False)
        Me.tabOA.PerformLayout()
        CType(Me.flxObjectiveAssessment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrOA.ResumeLayout(False)
        Me.tbrOA.PerformLayout()
        Me.tabGoals.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.flxLTGoals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrLTGoals.ResumeLayout(False)
        Me.tbrLTGoals.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.flxSTGoals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrSTGoals.ResumeLayout(False)
        Me.tbrSTGoals.PerformLayout()
        Me.tabPlan.ResumeLayout(False)
        Me.tabPlan.PerformLayout()
        Me.tbrPlan.ResumeLayout(False)
        Me.tbrPlan.PerformLayout()
        CType(Me.flxPlan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNarrative.ResumeLayout(False)
        Me.pnlPicklist.ResumeLayout(False)
        Me.pnlPicklist.PerformLayout()
        CType(Me.flxPicklist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrPicklist.ResumeLayout(False)
        Me.tbrPicklist.PerformLayout()
        Me.tabTodaysRx.ResumeLayout(False)
        Me.tabsTreatment.ResumeLayout(False)
        Me.ctxMnuTodaysTreatment.ResumeLayout(False)
        Me.tabTreatment.ResumeLayout(False)
        Me.tabTreatment.PerformLayout()
        CType(Me.flxTreatment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrTreatments.ResumeLayout(False)
        Me.tbrTreatments.PerformLayout()
        Me.tabGym.ResumeLayout(False)
        Me.tabGym.PerformLayout()
        CType(Me.flxGym, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrGym.ResumeLayout(False)
        Me.tbrGym.PerformLayout()
        Me.tabHome.ResumeLayout(False)
        Me.tabHome.PerformLayout()
        CType(Me.flxHome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrHome.ResumeLayout(False)
        Me.tbrHome.PerformLayout()
        Me.tabTherex.ResumeLayout(False)
        Me.tabTherex.PerformLayout()
        CType(Me.flxTherex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrTherex.ResumeLayout(False)
        Me.tbrTherex.PerformLayout()
        Me.tabPreOA.ResumeLayout(False)
        Me.tabPreOA.PerformLayout()
        CType(Me.flxPreOA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrPreOA.ResumeLayout(False)
        Me.tbrPreOA.PerformLayout()
        Me.tabPreFA.ResumeLayout(False)
        Me.tabPreFA.PerformLayout()
        CType(Me.flxPreFA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrPreFA.ResumeLayout(False)
        Me.tbrPreFA.PerformLayout()
        Me.tabPostOA.ResumeLayout(False)
        Me.tabPostOA.PerformLayout()
        CType(Me.flxPostOA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrPostOA.ResumeLayout(False)
        Me.tbrPostOA.PerformLayout()
        Me.tabPostFA.ResumeLayout(False)
        Me.tabPostFA.PerformLayout()
        CType(Me.flxPostFA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrPostFA.ResumeLayout(False)
        Me.tbrPostFA.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tbrBottom.ResumeLayout(False)
        Me.tbrBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
