Partial Class frmPreferences
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreferences))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions6 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions7 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions8 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions9 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.tbrTop = New System.Windows.Forms.ToolStrip()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.LayoutControlPracticePreferences = New DevExpress.XtraLayout.LayoutControl()
        Me.lupPOS = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupBillingCategoryCode = New DevExpress.XtraEditors.LookUpEdit()
        Me.sluXmitStatement = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluDefaultStatement = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lupStatementConnection = New DevExpress.XtraEditors.LookUpEdit()
        Me.sluXmit3 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluXmit2 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluXmit1 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluDefaultSuperbill = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluDefaultProvider = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.flxEligibilitySpecialties = New System.Windows.Forms.DataGridView()
        Me.colEliSpcCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEliSpecSpecialty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEliSpecOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEliCoPay = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colEli270 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colELIOriginalOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColELIOriginalCoPay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colELIOriginal270 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.flxAutoChart = New System.Windows.Forms.DataGridView()
        Me.colACBFirstLast = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colACBNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colACBField = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ckShowMedList = New DevExpress.XtraEditors.CheckEdit()
        Me.ckShowPMHx = New DevExpress.XtraEditors.CheckEdit()
        Me.lupClaimConnection = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupEligConnection = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupRTEligConnection = New DevExpress.XtraEditors.LookUpEdit()
        Me.cboInitialReport = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboDailyReport = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboProgessReport = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboAnnualReport = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboDischargeReport = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboExercisePrintout = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboDataNoValue = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckNoHighlight = New DevExpress.XtraEditors.CheckEdit()
        Me.ckShortTermGoals = New DevExpress.XtraEditors.CheckEdit()
        Me.ckLongTermGoals = New DevExpress.XtraEditors.CheckEdit()
        Me.txtHighestChart = New DevExpress.XtraEditors.TextEdit()
        Me.txtACBExampleChart = New DevExpress.XtraEditors.TextEdit()
        Me.txtAutoChartSpecs = New DevExpress.XtraEditors.MemoEdit()
        Me.sluDefaultReport1 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluDefaultReport2 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.sluDefaultReport3 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit2View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cboStatementColor = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckStatementMastercard = New DevExpress.XtraEditors.CheckEdit()
        Me.ckStatementDiscover = New DevExpress.XtraEditors.CheckEdit()
        Me.ckStatementAmericanExpress = New DevExpress.XtraEditors.CheckEdit()
        Me.ckStatementVisa = New DevExpress.XtraEditors.CheckEdit()
        Me.txtStatementCCSecurityMessage = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementTopMessage1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementTopMessage2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementTopMessage3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementBottomMessage1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementBottomMessage2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementBottomMessage3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementBottomMessage4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementBottomMessage5 = New DevExpress.XtraEditors.TextEdit()
        Me.ckStatementPrintAging = New DevExpress.XtraEditors.CheckEdit()
        Me.ckStatementPrintSummary = New DevExpress.XtraEditors.CheckEdit()
        Me.txtStatementAgingMessage1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementAgingMessage2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementAgingMessage3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementAgingMessage4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtStatementAgingMessage5 = New DevExpress.XtraEditors.TextEdit()
        Me.cboStatementAgingMessageOption = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboStatementAging = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.udStatementBracket1 = New DevExpress.XtraEditors.SpinEdit()
        Me.udStatementBracket2 = New DevExpress.XtraEditors.SpinEdit()
        Me.udStatementBracket3 = New DevExpress.XtraEditors.SpinEdit()
        Me.udStatementBracket4 = New DevExpress.XtraEditors.SpinEdit()
        Me.cboERADefaultEntryDate = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dtpERAEntryDate = New DevExpress.XtraEditors.DateEdit()
        Me.ckERASecondaryPrimaryIns = New DevExpress.XtraEditors.CheckEdit()
        Me.ckERASecondarySecondaryIns = New DevExpress.XtraEditors.CheckEdit()
        Me.ckERASecondaryNotForwarded = New DevExpress.XtraEditors.CheckEdit()
        Me.ckERASecondaryHasBalance = New DevExpress.XtraEditors.CheckEdit()
        Me.cboERASecondaryCatCode = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckERAIgnoreMathCheck = New DevExpress.XtraEditors.CheckEdit()
        Me.ckERAUseNegativePayments = New DevExpress.XtraEditors.CheckEdit()
        Me.ckERAApplyToChargeLines = New DevExpress.XtraEditors.CheckEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgPreferences = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgPatientChart = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciShowPastMedicalHistory = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciShowMedicationList = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgAutoChart = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciAutoChartBuilder = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciHighestChartNumber = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciACBExample = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAutoChartSpecs = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgDefaultEDI = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciClaimConnection = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEigConnection = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRTEigConnection = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementConnection = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgReportTemplateDocs = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciDefaultInitialExam = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultDailyNote = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultProgressReport = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultAnnualReport = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultDischarge = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultExercise = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgVisitNotes = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciDataWithNoValue = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDoNotHighlightHeaders = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblGoals = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lciShortTermGoals = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLongTermGoals = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgEligibility = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciEligibilitySpecialties = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgDefaults = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciDefaultProvider = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgClaimFormats = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciDefaultReport1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultReport2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultReport3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciXmit1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciXmit2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciXmit3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblPaper = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lblElectronic = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciDefaultStatement = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciXmitStatement = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultSuperbill = New DevExpress.XtraLayout.LayoutControlItem()
        Me.licPOS = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgStatementOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciStatementColor = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciVisa = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAmericanExpress = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDiscover = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMastercard = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblStatementCreditCards = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lciStatementCCSecurityMessage = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementPrintSummary = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementPrintAging = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblStatementOptionalSections = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lcgStatementMessages = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciTopMessage1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTopMessage2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTopMessage3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciBottomMessage1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciBottomMessage2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciBottomMessage3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciBottomMessage4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciBottomMessage5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgStatementAging = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciStatementAging = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementAgingMessageOptions = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgStatementAgingBrackets = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciStatementBracket1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementAgingMessage1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementAgingMessage2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementAgingMessage3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementAgingMessage4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementAgingMessage5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementBracket2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementBracket3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatementBracket4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblStatementBucket5 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lcgERAOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciERADefaultEntryDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciERAEntryDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgERASecondary = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciERASecondaryPrimaryIns = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciERASecondarySecondaryIns = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciERASecondaryNotForwarded = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciERASecondaryBalanceDue = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lciERASecondaryCategoryCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciERACategoryCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgAdvancedERAOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.cdlDocsOpen = New System.Windows.Forms.OpenFileDialog()
        Me.splitNav = New DevExpress.XtraEditors.SplitContainerControl()
        Me.accSections = New DevExpress.XtraBars.Navigation.AccordionControl()
        Me.tbrTop.SuspendLayout()
        CType(Me.LayoutControlPracticePreferences, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlPracticePreferences.SuspendLayout()
        CType(Me.lupPOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupBillingCategoryCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluXmitStatement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluDefaultStatement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupStatementConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluXmit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluXmit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluXmit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluDefaultSuperbill.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluDefaultProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxEligibilitySpecialties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxAutoChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckShowMedList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckShowPMHx.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupClaimConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupEligConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupRTEligConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInitialReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDailyReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProgessReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAnnualReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDischargeReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboExercisePrintout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDataNoValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckNoHighlight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckShortTermGoals.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckLongTermGoals.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHighestChart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtACBExampleChart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAutoChartSpecs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluDefaultReport1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluDefaultReport2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluDefaultReport3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStatementColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatementMastercard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatementDiscover.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatementAmericanExpress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatementVisa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementCCSecurityMessage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementTopMessage1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementTopMessage2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementTopMessage3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementBottomMessage1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementBottomMessage2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementBottomMessage3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementBottomMessage4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementBottomMessage5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatementPrintAging.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatementPrintSummary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementAgingMessage1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementAgingMessage2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementAgingMessage3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementAgingMessage4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementAgingMessage5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStatementAgingMessageOption.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStatementAging.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udStatementBracket1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udStatementBracket2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udStatementBracket3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udStatementBracket4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboERADefaultEntryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpERAEntryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpERAEntryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckERASecondaryPrimaryIns.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckERASecondarySecondaryIns.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckERASecondaryNotForwarded.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckERASecondaryHasBalance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboERASecondaryCatCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckERAIgnoreMathCheck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckERAUseNegativePayments.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckERAApplyToChargeLines.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPreferences, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPatientChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciShowPastMedicalHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciShowMedicationList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAutoChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAutoChartBuilder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciHighestChartNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciACBExample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAutoChartSpecs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDefaultEDI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciClaimConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEigConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRTEigConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgReportTemplateDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultInitialExam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultDailyNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultProgressReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultAnnualReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultDischarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultExercise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgVisitNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDataWithNoValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDoNotHighlightHeaders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciShortTermGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLongTermGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgEligibility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEligibilitySpecialties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgClaimFormats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultReport1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultReport2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultReport3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciXmit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciXmit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciXmit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblElectronic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciXmitStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultSuperbill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.licPOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgStatementOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciVisa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAmericanExpress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDiscover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMastercard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatementCreditCards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementCCSecurityMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementPrintSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementPrintAging, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatementOptionalSections, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgStatementMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTopMessage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTopMessage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTopMessage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBottomMessage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBottomMessage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBottomMessage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBottomMessage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBottomMessage5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgStatementAging, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementAging, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementAgingMessageOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgStatementAgingBrackets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementBracket1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementAgingMessage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementAgingMessage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementAgingMessage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementAgingMessage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementAgingMessage5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementBracket2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementBracket3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatementBracket4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatementBucket5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgERAOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciERADefaultEntryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciERAEntryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgERASecondary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciERASecondaryPrimaryIns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciERASecondarySecondaryIns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciERASecondaryNotForwarded, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciERASecondaryBalanceDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciERASecondaryCategoryCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciERACategoryCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAdvancedERAOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitNav, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitNav.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitNav.Panel1.SuspendLayout()
        CType(Me.splitNav.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitNav.Panel2.SuspendLayout()
        Me.splitNav.SuspendLayout()
        CType(Me.accSections, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrTop
        '
        Me.tbrTop.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.ToolStripSeparator1, Me.cmdCancel})
        Me.tbrTop.Location = New System.Drawing.Point(0, 878)
        Me.tbrTop.Name = "tbrTop"
        Me.tbrTop.Size = New System.Drawing.Size(1173, 25)
        Me.tbrTop.TabIndex = 2
        Me.tbrTop.Text = "ToolStrip1"
        '
        'cmdSave
        '
        Me.cmdSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSave.AutoSize = False
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(100, 22)
        Me.cmdSave.Text = "&Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdCancel
        '
        Me.cmdCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdCancel.AutoSize = False
        Me.cmdCancel.Image = My.Resources.Resources.redx
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 22)
        Me.cmdCancel.Text = "&Cancel"
        '
        'LayoutControlPracticePreferences
        '
        Me.LayoutControlPracticePreferences.Controls.Add(Me.lupPOS)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.lupBillingCategoryCode)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.sluXmitStatement)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.sluDefaultStatement)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.lupStatementConnection)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.sluXmit3)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.sluXmit2)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.sluXmit1)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.sluDefaultSuperbill)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.sluDefaultProvider)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.flxEligibilitySpecialties)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.flxAutoChart)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckShowMedList)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckShowPMHx)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.lupClaimConnection)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.lupEligConnection)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.lupRTEligConnection)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboInitialReport)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboDailyReport)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboProgessReport)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboAnnualReport)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboDischargeReport)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboExercisePrintout)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboDataNoValue)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckNoHighlight)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckShortTermGoals)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckLongTermGoals)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtHighestChart)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtACBExampleChart)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtAutoChartSpecs)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.sluDefaultReport1)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.sluDefaultReport2)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.sluDefaultReport3)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboStatementColor)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckStatementMastercard)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckStatementDiscover)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckStatementAmericanExpress)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckStatementVisa)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementCCSecurityMessage)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementTopMessage1)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementTopMessage2)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementTopMessage3)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementBottomMessage1)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementBottomMessage2)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementBottomMessage3)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementBottomMessage4)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementBottomMessage5)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckStatementPrintAging)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckStatementPrintSummary)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementAgingMessage1)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementAgingMessage2)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementAgingMessage3)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementAgingMessage4)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.txtStatementAgingMessage5)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboStatementAgingMessageOption)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboStatementAging)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.udStatementBracket1)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.udStatementBracket2)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.udStatementBracket3)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.udStatementBracket4)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboERADefaultEntryDate)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.dtpERAEntryDate)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckERASecondaryPrimaryIns)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckERASecondarySecondaryIns)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckERASecondaryNotForwarded)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckERASecondaryHasBalance)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.cboERASecondaryCatCode)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckERAIgnoreMathCheck)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckERAUseNegativePayments)
        Me.LayoutControlPracticePreferences.Controls.Add(Me.ckERAApplyToChargeLines)
        Me.LayoutControlPracticePreferences.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlPracticePreferences.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlPracticePreferences.Name = "LayoutControlPracticePreferences"
        Me.LayoutControlPracticePreferences.Root = Me.Root
        Me.LayoutControlPracticePreferences.Size = New System.Drawing.Size(925, 878)
        Me.LayoutControlPracticePreferences.TabIndex = 3
        Me.LayoutControlPracticePreferences.Text = "LayoutControl1"
        '
        'lupPOS
        '
        Me.lupPOS.EditValue = ""
        Me.lupPOS.Location = New System.Drawing.Point(454, -851)
        Me.lupPOS.Name = "lupPOS"
        Me.lupPOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPOS.Properties.NullText = ""
        Me.lupPOS.Size = New System.Drawing.Size(448, 20)
        Me.lupPOS.StyleController = Me.LayoutControlPracticePreferences
        Me.lupPOS.TabIndex = 166
        '
        'lupBillingCategoryCode
        '
        Me.lupBillingCategoryCode.Location = New System.Drawing.Point(677, 677)
        Me.lupBillingCategoryCode.Name = "lupBillingCategoryCode"
        Me.lupBillingCategoryCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupBillingCategoryCode.Properties.NullText = ""
        Me.lupBillingCategoryCode.Size = New System.Drawing.Size(213, 20)
        Me.lupBillingCategoryCode.StyleController = Me.LayoutControlPracticePreferences
        Me.lupBillingCategoryCode.TabIndex = 162
        '
        'sluXmitStatement
        '
        Me.sluXmitStatement.EditValue = ""
        Me.sluXmitStatement.Location = New System.Drawing.Point(476, -706)
        Me.sluXmitStatement.Name = "sluXmitStatement"
        Me.sluXmitStatement.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluXmitStatement.Properties.NullText = ""
        Me.sluXmitStatement.Properties.PopupView = Me.GridView8
        Me.sluXmitStatement.Size = New System.Drawing.Size(414, 20)
        Me.sluXmitStatement.StyleController = Me.LayoutControlPracticePreferences
        Me.sluXmitStatement.TabIndex = 154
        '
        'GridView8
        '
        Me.GridView8.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        '
        'sluDefaultStatement
        '
        Me.sluDefaultStatement.EditValue = ""
        Me.sluDefaultStatement.Location = New System.Drawing.Point(153, -706)
        Me.sluDefaultStatement.Name = "sluDefaultStatement"
        Me.sluDefaultStatement.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluDefaultStatement.Properties.NullText = ""
        Me.sluDefaultStatement.Properties.PopupView = Me.GridView7
        Me.sluDefaultStatement.Size = New System.Drawing.Size(319, 20)
        Me.sluDefaultStatement.StyleController = Me.LayoutControlPracticePreferences
        Me.sluDefaultStatement.TabIndex = 153
        '
        'GridView7
        '
        Me.GridView7.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView7.OptionsView.ShowGroupPanel = False
        '
        'lupStatementConnection
        '
        Me.lupStatementConnection.Location = New System.Drawing.Point(454, -943)
        Me.lupStatementConnection.Name = "lupStatementConnection"
        Me.lupStatementConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupStatementConnection.Properties.NullText = ""
        Me.lupStatementConnection.Size = New System.Drawing.Size(448, 20)
        Me.lupStatementConnection.StyleController = Me.LayoutControlPracticePreferences
        Me.lupStatementConnection.TabIndex = 152
        '
        'sluXmit3
        '
        Me.sluXmit3.EditValue = ""
        Me.sluXmit3.Location = New System.Drawing.Point(476, -730)
        Me.sluXmit3.Name = "sluXmit3"
        Me.sluXmit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluXmit3.Properties.NullText = ""
        Me.sluXmit3.Properties.PopupView = Me.GridView6
        Me.sluXmit3.Size = New System.Drawing.Size(414, 20)
        Me.sluXmit3.StyleController = Me.LayoutControlPracticePreferences
        Me.sluXmit3.TabIndex = 124
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'sluXmit2
        '
        Me.sluXmit2.EditValue = ""
        Me.sluXmit2.Location = New System.Drawing.Point(476, -754)
        Me.sluXmit2.Name = "sluXmit2"
        Me.sluXmit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluXmit2.Properties.NullText = ""
        Me.sluXmit2.Properties.PopupView = Me.GridView5
        Me.sluXmit2.Size = New System.Drawing.Size(414, 20)
        Me.sluXmit2.StyleController = Me.LayoutControlPracticePreferences
        Me.sluXmit2.TabIndex = 123
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'sluXmit1
        '
        Me.sluXmit1.EditValue = ""
        Me.sluXmit1.Location = New System.Drawing.Point(476, -778)
        Me.sluXmit1.Name = "sluXmit1"
        Me.sluXmit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluXmit1.Properties.NullText = ""
        Me.sluXmit1.Properties.PopupView = Me.GridView4
        Me.sluXmit1.Size = New System.Drawing.Size(414, 20)
        Me.sluXmit1.StyleController = Me.LayoutControlPracticePreferences
        Me.sluXmit1.TabIndex = 122
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'sluDefaultSuperbill
        '
        Me.sluDefaultSuperbill.EditValue = ""
        Me.sluDefaultSuperbill.Location = New System.Drawing.Point(454, -670)
        Me.sluDefaultSuperbill.Name = "sluDefaultSuperbill"
        Me.sluDefaultSuperbill.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluDefaultSuperbill.Properties.NullText = ""
        Me.sluDefaultSuperbill.Properties.PopupView = Me.GridView1
        Me.sluDefaultSuperbill.Size = New System.Drawing.Size(448, 20)
        Me.sluDefaultSuperbill.StyleController = Me.LayoutControlPracticePreferences
        Me.sluDefaultSuperbill.TabIndex = 121
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'sluDefaultProvider
        '
        Me.sluDefaultProvider.Location = New System.Drawing.Point(454, -875)
        Me.sluDefaultProvider.Name = "sluDefaultProvider"
        Me.sluDefaultProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluDefaultProvider.Properties.NullText = ""
        Me.sluDefaultProvider.Properties.PopupView = Me.SearchLookUpEdit1View
        Me.sluDefaultProvider.Size = New System.Drawing.Size(448, 20)
        Me.sluDefaultProvider.StyleController = Me.LayoutControlPracticePreferences
        Me.sluDefaultProvider.TabIndex = 120
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'flxEligibilitySpecialties
        '
        Me.flxEligibilitySpecialties.AllowUserToAddRows = False
        Me.flxEligibilitySpecialties.AllowUserToDeleteRows = False
        Me.flxEligibilitySpecialties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxEligibilitySpecialties.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEliSpcCode, Me.colEliSpecSpecialty, Me.colEliSpecOrder, Me.colEliCoPay, Me.colEli270, Me.colELIOriginalOrder, Me.ColELIOriginalCoPay, Me.colELIOriginal270})
        Me.flxEligibilitySpecialties.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxEligibilitySpecialties.Location = New System.Drawing.Point(36, 8)
        Me.flxEligibilitySpecialties.Name = "flxEligibilitySpecialties"
        Me.flxEligibilitySpecialties.RowHeadersVisible = False
        Me.flxEligibilitySpecialties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxEligibilitySpecialties.Size = New System.Drawing.Size(866, 146)
        Me.flxEligibilitySpecialties.TabIndex = 119
        '
        'colEliSpcCode
        '
        Me.colEliSpcCode.HeaderText = "Code"
        Me.colEliSpcCode.Name = "colEliSpcCode"
        Me.colEliSpcCode.ReadOnly = True
        '
        'colEliSpecSpecialty
        '
        Me.colEliSpecSpecialty.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colEliSpecSpecialty.HeaderText = "Specialty"
        Me.colEliSpecSpecialty.Name = "colEliSpecSpecialty"
        Me.colEliSpecSpecialty.ReadOnly = True
        '
        'colEliSpecOrder
        '
        Me.colEliSpecOrder.HeaderText = "Order"
        Me.colEliSpecOrder.Name = "colEliSpecOrder"
        Me.colEliSpecOrder.ReadOnly = True
        Me.colEliSpecOrder.Visible = False
        '
        'colEliCoPay
        '
        Me.colEliCoPay.HeaderText = "Use for Co-Pay\Co-Insurance"
        Me.colEliCoPay.Items.AddRange(New Object() {"In Network Results", "Out of Network Results", "In Network 1st, then Out of Network", "Out of Network 1st, then In Network"})
        Me.colEliCoPay.Name = "colEliCoPay"
        Me.colEliCoPay.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEliCoPay.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colEliCoPay.Width = 200
        '
        'colEli270
        '
        Me.colEli270.HeaderText = "Use for Eligibility Requests"
        Me.colEli270.Name = "colEli270"
        Me.colEli270.Width = 200
        '
        'colELIOriginalOrder
        '
        Me.colELIOriginalOrder.HeaderText = "Original Order"
        Me.colELIOriginalOrder.Name = "colELIOriginalOrder"
        Me.colELIOriginalOrder.Visible = False
        '
        'ColELIOriginalCoPay
        '
        Me.ColELIOriginalCoPay.HeaderText = "Co Pay"
        Me.ColELIOriginalCoPay.Name = "ColELIOriginalCoPay"
        Me.ColELIOriginalCoPay.Visible = False
        '
        'colELIOriginal270
        '
        Me.colELIOriginal270.HeaderText = "270"
        Me.colELIOriginal270.Name = "colELIOriginal270"
        Me.colELIOriginal270.Visible = False
        '
        'flxAutoChart
        '
        Me.flxAutoChart.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxAutoChart.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.flxAutoChart.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxAutoChart.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colACBFirstLast, Me.colACBNumber, Me.colACBField})
        Me.flxAutoChart.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.flxAutoChart.Location = New System.Drawing.Point(48, -1219)
        Me.flxAutoChart.Name = "flxAutoChart"
        Me.flxAutoChart.RowHeadersVisible = False
        Me.flxAutoChart.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.flxAutoChart.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.flxAutoChart.Size = New System.Drawing.Size(431, 96)
        Me.flxAutoChart.TabIndex = 115
        '
        'colACBFirstLast
        '
        Me.colACBFirstLast.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colACBFirstLast.HeaderText = "Option"
        Me.colACBFirstLast.Items.AddRange(New Object() {"First", "Last", "Specific Text", "Next # in this Combination +", "3 digits in this Combo +", "4 digits in this Combo +", "Highest Chart Number +", "3 digit Highest Chart Number +", "4 digit Highest Chart Number +", "5 digit Highest Chart Number +"})
        Me.colACBFirstLast.Name = "colACBFirstLast"
        '
        'colACBNumber
        '
        Me.colACBNumber.HeaderText = "# / Text"
        Me.colACBNumber.Name = "colACBNumber"
        Me.colACBNumber.Width = 70
        '
        'colACBField
        '
        Me.colACBField.HeaderText = "Field"
        Me.colACBField.Items.AddRange(New Object() {"Last Name", "First Name", "Address #s", "Date of Birth"})
        Me.colACBField.Name = "colACBField"
        '
        'ckShowMedList
        '
        Me.ckShowMedList.Location = New System.Drawing.Point(36, -1083)
        Me.ckShowMedList.Name = "ckShowMedList"
        Me.ckShowMedList.Properties.Caption = "Show Medication List"
        Me.ckShowMedList.Size = New System.Drawing.Size(866, 20)
        Me.ckShowMedList.StyleController = Me.LayoutControlPracticePreferences
        Me.ckShowMedList.TabIndex = 111
        '
        'ckShowPMHx
        '
        Me.ckShowPMHx.Location = New System.Drawing.Point(36, -1107)
        Me.ckShowPMHx.Name = "ckShowPMHx"
        Me.ckShowPMHx.Properties.Caption = "Show Past Medical History"
        Me.ckShowPMHx.Size = New System.Drawing.Size(866, 20)
        Me.ckShowPMHx.StyleController = Me.LayoutControlPracticePreferences
        Me.ckShowPMHx.TabIndex = 110
        '
        'lupClaimConnection
        '
        Me.lupClaimConnection.Location = New System.Drawing.Point(454, -1015)
        Me.lupClaimConnection.Name = "lupClaimConnection"
        Me.lupClaimConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupClaimConnection.Properties.NullText = ""
        Me.lupClaimConnection.Size = New System.Drawing.Size(448, 20)
        Me.lupClaimConnection.StyleController = Me.LayoutControlPracticePreferences
        Me.lupClaimConnection.TabIndex = 23
        '
        'lupEligConnection
        '
        Me.lupEligConnection.Location = New System.Drawing.Point(454, -991)
        Me.lupEligConnection.Name = "lupEligConnection"
        Me.lupEligConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupEligConnection.Properties.NullText = ""
        Me.lupEligConnection.Size = New System.Drawing.Size(448, 20)
        Me.lupEligConnection.StyleController = Me.LayoutControlPracticePreferences
        Me.lupEligConnection.TabIndex = 24
        '
        'lupRTEligConnection
        '
        Me.lupRTEligConnection.Location = New System.Drawing.Point(454, -967)
        Me.lupRTEligConnection.Name = "lupRTEligConnection"
        Me.lupRTEligConnection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupRTEligConnection.Properties.NullText = ""
        Me.lupRTEligConnection.Size = New System.Drawing.Size(448, 20)
        Me.lupRTEligConnection.StyleController = Me.LayoutControlPracticePreferences
        Me.lupRTEligConnection.TabIndex = 24
        '
        'cboInitialReport
        '
        Me.cboInitialReport.Location = New System.Drawing.Point(454, 204)
        Me.cboInitialReport.Name = "cboInitialReport"
        Me.cboInitialReport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInitialReport.Size = New System.Drawing.Size(448, 20)
        Me.cboInitialReport.StyleController = Me.LayoutControlPracticePreferences
        Me.cboInitialReport.TabIndex = 25
        '
        'cboDailyReport
        '
        Me.cboDailyReport.Location = New System.Drawing.Point(454, 228)
        Me.cboDailyReport.Name = "cboDailyReport"
        Me.cboDailyReport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDailyReport.Size = New System.Drawing.Size(448, 20)
        Me.cboDailyReport.StyleController = Me.LayoutControlPracticePreferences
        Me.cboDailyReport.TabIndex = 25
        '
        'cboProgessReport
        '
        Me.cboProgessReport.Location = New System.Drawing.Point(454, 252)
        Me.cboProgessReport.Name = "cboProgessReport"
        Me.cboProgessReport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboProgessReport.Size = New System.Drawing.Size(448, 20)
        Me.cboProgessReport.StyleController = Me.LayoutControlPracticePreferences
        Me.cboProgessReport.TabIndex = 25
        '
        'cboAnnualReport
        '
        Me.cboAnnualReport.Location = New System.Drawing.Point(454, 276)
        Me.cboAnnualReport.Name = "cboAnnualReport"
        Me.cboAnnualReport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAnnualReport.Size = New System.Drawing.Size(448, 20)
        Me.cboAnnualReport.StyleController = Me.LayoutControlPracticePreferences
        Me.cboAnnualReport.TabIndex = 25
        '
        'cboDischargeReport
        '
        Me.cboDischargeReport.Location = New System.Drawing.Point(454, 300)
        Me.cboDischargeReport.Name = "cboDischargeReport"
        Me.cboDischargeReport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDischargeReport.Size = New System.Drawing.Size(448, 20)
        Me.cboDischargeReport.StyleController = Me.LayoutControlPracticePreferences
        Me.cboDischargeReport.TabIndex = 25
        '
        'cboExercisePrintout
        '
        Me.cboExercisePrintout.Location = New System.Drawing.Point(454, 324)
        Me.cboExercisePrintout.Name = "cboExercisePrintout"
        Me.cboExercisePrintout.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboExercisePrintout.Size = New System.Drawing.Size(448, 20)
        Me.cboExercisePrintout.StyleController = Me.LayoutControlPracticePreferences
        Me.cboExercisePrintout.TabIndex = 25
        '
        'cboDataNoValue
        '
        Me.cboDataNoValue.Location = New System.Drawing.Point(454, 392)
        Me.cboDataNoValue.Name = "cboDataNoValue"
        Me.cboDataNoValue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDataNoValue.Properties.Items.AddRange(New Object() {"Do Nothing", "Delete rows without current values", "Save rows without current values, but don't print"})
        Me.cboDataNoValue.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboDataNoValue.Size = New System.Drawing.Size(448, 20)
        Me.cboDataNoValue.StyleController = Me.LayoutControlPracticePreferences
        Me.cboDataNoValue.TabIndex = 108
        '
        'ckNoHighlight
        '
        Me.ckNoHighlight.Location = New System.Drawing.Point(36, 416)
        Me.ckNoHighlight.Name = "ckNoHighlight"
        Me.ckNoHighlight.Properties.Caption = "Do Not Highlight Headers and Subheaders on Printed Reports"
        Me.ckNoHighlight.Size = New System.Drawing.Size(866, 20)
        Me.ckNoHighlight.StyleController = Me.LayoutControlPracticePreferences
        Me.ckNoHighlight.TabIndex = 109
        '
        'ckShortTermGoals
        '
        Me.ckShortTermGoals.Location = New System.Drawing.Point(454, 440)
        Me.ckShortTermGoals.Name = "ckShortTermGoals"
        Me.ckShortTermGoals.Properties.Caption = "Short Term Goals"
        Me.ckShortTermGoals.Size = New System.Drawing.Size(105, 20)
        Me.ckShortTermGoals.StyleController = Me.LayoutControlPracticePreferences
        Me.ckShortTermGoals.TabIndex = 112
        '
        'ckLongTermGoals
        '
        Me.ckLongTermGoals.Location = New System.Drawing.Point(563, 440)
        Me.ckLongTermGoals.Name = "ckLongTermGoals"
        Me.ckLongTermGoals.Properties.Caption = "Long Term Goals"
        Me.ckLongTermGoals.Size = New System.Drawing.Size(339, 20)
        Me.ckLongTermGoals.StyleController = Me.LayoutControlPracticePreferences
        Me.ckLongTermGoals.TabIndex = 113
        '
        'txtHighestChart
        '
        Me.txtHighestChart.EditValue = "1000"
        Me.txtHighestChart.Location = New System.Drawing.Point(594, -1219)
        Me.txtHighestChart.MaximumSize = New System.Drawing.Size(100, 0)
        Me.txtHighestChart.Name = "txtHighestChart"
        Me.txtHighestChart.Size = New System.Drawing.Size(100, 20)
        Me.txtHighestChart.StyleController = Me.LayoutControlPracticePreferences
        Me.txtHighestChart.TabIndex = 116
        '
        'txtACBExampleChart
        '
        Me.txtACBExampleChart.Location = New System.Drawing.Point(584, -1143)
        Me.txtACBExampleChart.MaximumSize = New System.Drawing.Size(100, 0)
        Me.txtACBExampleChart.Name = "txtACBExampleChart"
        Me.txtACBExampleChart.Properties.ReadOnly = True
        Me.txtACBExampleChart.Size = New System.Drawing.Size(100, 20)
        Me.txtACBExampleChart.StyleController = Me.LayoutControlPracticePreferences
        Me.txtACBExampleChart.TabIndex = 117
        '
        'txtAutoChartSpecs
        '
        Me.txtAutoChartSpecs.EditValue = "Example Patient: John Smith" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Address: 123 Main St Apt 789" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DOB: 08/09/1956"
        Me.txtAutoChartSpecs.Location = New System.Drawing.Point(483, -1195)
        Me.txtAutoChartSpecs.Name = "txtAutoChartSpecs"
        Me.txtAutoChartSpecs.Properties.Appearance.BackColor = System.Drawing.Color.Lavender
        Me.txtAutoChartSpecs.Properties.Appearance.Options.UseBackColor = True
        Me.txtAutoChartSpecs.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtAutoChartSpecs.Size = New System.Drawing.Size(407, 48)
        Me.txtAutoChartSpecs.StyleController = Me.LayoutControlPracticePreferences
        Me.txtAutoChartSpecs.TabIndex = 118
        '
        'sluDefaultReport1
        '
        Me.sluDefaultReport1.EditValue = ""
        Me.sluDefaultReport1.Location = New System.Drawing.Point(153, -778)
        Me.sluDefaultReport1.Name = "sluDefaultReport1"
        Me.sluDefaultReport1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluDefaultReport1.Properties.NullText = ""
        Me.sluDefaultReport1.Properties.PopupView = Me.GridView2
        Me.sluDefaultReport1.Size = New System.Drawing.Size(319, 20)
        Me.sluDefaultReport1.StyleController = Me.LayoutControlPracticePreferences
        Me.sluDefaultReport1.TabIndex = 34
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'sluDefaultReport2
        '
        Me.sluDefaultReport2.EditValue = ""
        Me.sluDefaultReport2.Location = New System.Drawing.Point(153, -754)
        Me.sluDefaultReport2.Name = "sluDefaultReport2"
        Me.sluDefaultReport2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluDefaultReport2.Properties.NullText = ""
        Me.sluDefaultReport2.Properties.PopupView = Me.GridView3
        Me.sluDefaultReport2.Size = New System.Drawing.Size(319, 20)
        Me.sluDefaultReport2.StyleController = Me.LayoutControlPracticePreferences
        Me.sluDefaultReport2.TabIndex = 35
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'sluDefaultReport3
        '
        Me.sluDefaultReport3.EditValue = ""
        Me.sluDefaultReport3.Location = New System.Drawing.Point(153, -730)
        Me.sluDefaultReport3.Name = "sluDefaultReport3"
        Me.sluDefaultReport3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluDefaultReport3.Properties.NullText = ""
        Me.sluDefaultReport3.Properties.PopupView = Me.SearchLookUpEdit2View
        Me.sluDefaultReport3.Size = New System.Drawing.Size(319, 20)
        Me.sluDefaultReport3.StyleController = Me.LayoutControlPracticePreferences
        Me.sluDefaultReport3.TabIndex = 36
        '
        'SearchLookUpEdit2View
        '
        Me.SearchLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit2View.Name = "SearchLookUpEdit2View"
        Me.SearchLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit2View.OptionsView.ShowGroupPanel = False
        '
        'cboStatementColor
        '
        Me.cboStatementColor.Location = New System.Drawing.Point(454, -602)
        Me.cboStatementColor.Name = "cboStatementColor"
        Me.cboStatementColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStatementColor.Properties.Items.AddRange(New Object() {"WHITE", "BLUE", "GREEN", "RED"})
        Me.cboStatementColor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboStatementColor.Size = New System.Drawing.Size(448, 20)
        Me.cboStatementColor.StyleController = Me.LayoutControlPracticePreferences
        Me.cboStatementColor.TabIndex = 125
        '
        'ckStatementMastercard
        '
        Me.ckStatementMastercard.Location = New System.Drawing.Point(500, -578)
        Me.ckStatementMastercard.Name = "ckStatementMastercard"
        Me.ckStatementMastercard.Properties.Caption = "Mastercard"
        Me.ckStatementMastercard.Size = New System.Drawing.Size(77, 20)
        Me.ckStatementMastercard.StyleController = Me.LayoutControlPracticePreferences
        Me.ckStatementMastercard.TabIndex = 126
        '
        'ckStatementDiscover
        '
        Me.ckStatementDiscover.Location = New System.Drawing.Point(693, -578)
        Me.ckStatementDiscover.Name = "ckStatementDiscover"
        Me.ckStatementDiscover.Properties.Caption = "Discover"
        Me.ckStatementDiscover.Size = New System.Drawing.Size(64, 20)
        Me.ckStatementDiscover.StyleController = Me.LayoutControlPracticePreferences
        Me.ckStatementDiscover.TabIndex = 127
        '
        'ckStatementAmericanExpress
        '
        Me.ckStatementAmericanExpress.Location = New System.Drawing.Point(581, -578)
        Me.ckStatementAmericanExpress.Name = "ckStatementAmericanExpress"
        Me.ckStatementAmericanExpress.Properties.Caption = "American Express"
        Me.ckStatementAmericanExpress.Size = New System.Drawing.Size(108, 20)
        Me.ckStatementAmericanExpress.StyleController = Me.LayoutControlPracticePreferences
        Me.ckStatementAmericanExpress.TabIndex = 128
        '
        'ckStatementVisa
        '
        Me.ckStatementVisa.Location = New System.Drawing.Point(454, -578)
        Me.ckStatementVisa.Name = "ckStatementVisa"
        Me.ckStatementVisa.Properties.Caption = "Visa"
        Me.ckStatementVisa.Size = New System.Drawing.Size(42, 20)
        Me.ckStatementVisa.StyleController = Me.LayoutControlPracticePreferences
        Me.ckStatementVisa.TabIndex = 129
        '
        'txtStatementCCSecurityMessage
        '
        Me.txtStatementCCSecurityMessage.Location = New System.Drawing.Point(848, -578)
        Me.txtStatementCCSecurityMessage.Name = "txtStatementCCSecurityMessage"
        Me.txtStatementCCSecurityMessage.Properties.MaxLength = 20
        Me.txtStatementCCSecurityMessage.Size = New System.Drawing.Size(54, 20)
        Me.txtStatementCCSecurityMessage.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementCCSecurityMessage.TabIndex = 130
        '
        'txtStatementTopMessage1
        '
        Me.txtStatementTopMessage1.Location = New System.Drawing.Point(466, -498)
        Me.txtStatementTopMessage1.Name = "txtStatementTopMessage1"
        Me.txtStatementTopMessage1.Properties.MaxLength = 75
        Me.txtStatementTopMessage1.Size = New System.Drawing.Size(424, 20)
        Me.txtStatementTopMessage1.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementTopMessage1.TabIndex = 131
        '
        'txtStatementTopMessage2
        '
        Me.txtStatementTopMessage2.Location = New System.Drawing.Point(466, -474)
        Me.txtStatementTopMessage2.Name = "txtStatementTopMessage2"
        Me.txtStatementTopMessage2.Properties.MaxLength = 75
        Me.txtStatementTopMessage2.Size = New System.Drawing.Size(424, 20)
        Me.txtStatementTopMessage2.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementTopMessage2.TabIndex = 132
        '
        'txtStatementTopMessage3
        '
        Me.txtStatementTopMessage3.Location = New System.Drawing.Point(466, -450)
        Me.txtStatementTopMessage3.Name = "txtStatementTopMessage3"
        Me.txtStatementTopMessage3.Properties.MaxLength = 75
        Me.txtStatementTopMessage3.Size = New System.Drawing.Size(424, 20)
        Me.txtStatementTopMessage3.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementTopMessage3.TabIndex = 133
        '
        'txtStatementBottomMessage1
        '
        Me.txtStatementBottomMessage1.Location = New System.Drawing.Point(466, -426)
        Me.txtStatementBottomMessage1.Name = "txtStatementBottomMessage1"
        Me.txtStatementBottomMessage1.Properties.MaxLength = 75
        Me.txtStatementBottomMessage1.Size = New System.Drawing.Size(424, 20)
        Me.txtStatementBottomMessage1.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementBottomMessage1.TabIndex = 134
        '
        'txtStatementBottomMessage2
        '
        Me.txtStatementBottomMessage2.Location = New System.Drawing.Point(466, -402)
        Me.txtStatementBottomMessage2.Name = "txtStatementBottomMessage2"
        Me.txtStatementBottomMessage2.Properties.MaxLength = 75
        Me.txtStatementBottomMessage2.Size = New System.Drawing.Size(424, 20)
        Me.txtStatementBottomMessage2.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementBottomMessage2.TabIndex = 135
        '
        'txtStatementBottomMessage3
        '
        Me.txtStatementBottomMessage3.Location = New System.Drawing.Point(466, -378)
        Me.txtStatementBottomMessage3.Name = "txtStatementBottomMessage3"
        Me.txtStatementBottomMessage3.Properties.MaxLength = 75
        Me.txtStatementBottomMessage3.Size = New System.Drawing.Size(424, 20)
        Me.txtStatementBottomMessage3.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementBottomMessage3.TabIndex = 136
        '
        'txtStatementBottomMessage4
        '
        Me.txtStatementBottomMessage4.Location = New System.Drawing.Point(466, -354)
        Me.txtStatementBottomMessage4.Name = "txtStatementBottomMessage4"
        Me.txtStatementBottomMessage4.Properties.MaxLength = 75
        Me.txtStatementBottomMessage4.Size = New System.Drawing.Size(424, 20)
        Me.txtStatementBottomMessage4.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementBottomMessage4.TabIndex = 137
        '
        'txtStatementBottomMessage5
        '
        Me.txtStatementBottomMessage5.Location = New System.Drawing.Point(466, -330)
        Me.txtStatementBottomMessage5.Name = "txtStatementBottomMessage5"
        Me.txtStatementBottomMessage5.Properties.MaxLength = 75
        Me.txtStatementBottomMessage5.Size = New System.Drawing.Size(424, 20)
        Me.txtStatementBottomMessage5.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementBottomMessage5.TabIndex = 138
        '
        'ckStatementPrintAging
        '
        Me.ckStatementPrintAging.Location = New System.Drawing.Point(693, -554)
        Me.ckStatementPrintAging.Name = "ckStatementPrintAging"
        Me.ckStatementPrintAging.Properties.Caption = "Print Aging"
        Me.ckStatementPrintAging.Size = New System.Drawing.Size(209, 20)
        Me.ckStatementPrintAging.StyleController = Me.LayoutControlPracticePreferences
        Me.ckStatementPrintAging.TabIndex = 139
        '
        'ckStatementPrintSummary
        '
        Me.ckStatementPrintSummary.Location = New System.Drawing.Point(454, -554)
        Me.ckStatementPrintSummary.Name = "ckStatementPrintSummary"
        Me.ckStatementPrintSummary.Properties.Caption = "Print Summary"
        Me.ckStatementPrintSummary.Size = New System.Drawing.Size(235, 20)
        Me.ckStatementPrintSummary.StyleController = Me.LayoutControlPracticePreferences
        Me.ckStatementPrintSummary.TabIndex = 140
        '
        'txtStatementAgingMessage1
        '
        Me.txtStatementAgingMessage1.Location = New System.Drawing.Point(339, -170)
        Me.txtStatementAgingMessage1.Name = "txtStatementAgingMessage1"
        Me.txtStatementAgingMessage1.Properties.MaxLength = 75
        Me.txtStatementAgingMessage1.Size = New System.Drawing.Size(551, 20)
        Me.txtStatementAgingMessage1.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementAgingMessage1.TabIndex = 141
        '
        'txtStatementAgingMessage2
        '
        Me.txtStatementAgingMessage2.Location = New System.Drawing.Point(339, -146)
        Me.txtStatementAgingMessage2.Name = "txtStatementAgingMessage2"
        Me.txtStatementAgingMessage2.Properties.MaxLength = 75
        Me.txtStatementAgingMessage2.Size = New System.Drawing.Size(551, 20)
        Me.txtStatementAgingMessage2.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementAgingMessage2.TabIndex = 142
        '
        'txtStatementAgingMessage3
        '
        Me.txtStatementAgingMessage3.Location = New System.Drawing.Point(339, -122)
        Me.txtStatementAgingMessage3.Name = "txtStatementAgingMessage3"
        Me.txtStatementAgingMessage3.Properties.MaxLength = 75
        Me.txtStatementAgingMessage3.Size = New System.Drawing.Size(551, 20)
        Me.txtStatementAgingMessage3.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementAgingMessage3.TabIndex = 143
        '
        'txtStatementAgingMessage4
        '
        Me.txtStatementAgingMessage4.Location = New System.Drawing.Point(339, -98)
        Me.txtStatementAgingMessage4.Name = "txtStatementAgingMessage4"
        Me.txtStatementAgingMessage4.Properties.MaxLength = 75
        Me.txtStatementAgingMessage4.Size = New System.Drawing.Size(551, 20)
        Me.txtStatementAgingMessage4.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementAgingMessage4.TabIndex = 144
        '
        'txtStatementAgingMessage5
        '
        Me.txtStatementAgingMessage5.Location = New System.Drawing.Point(339, -74)
        Me.txtStatementAgingMessage5.Name = "txtStatementAgingMessage5"
        Me.txtStatementAgingMessage5.Properties.MaxLength = 75
        Me.txtStatementAgingMessage5.Size = New System.Drawing.Size(551, 20)
        Me.txtStatementAgingMessage5.StyleController = Me.LayoutControlPracticePreferences
        Me.txtStatementAgingMessage5.TabIndex = 145
        '
        'cboStatementAgingMessageOption
        '
        Me.cboStatementAgingMessageOption.EditValue = "Do Not Use Aging Messages"
        Me.cboStatementAgingMessageOption.Location = New System.Drawing.Point(466, -238)
        Me.cboStatementAgingMessageOption.Name = "cboStatementAgingMessageOption"
        Me.cboStatementAgingMessageOption.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStatementAgingMessageOption.Properties.Items.AddRange(New Object() {"Do Not Use Aging Messages", "Use Aging Message in Place of Top Message 1", "Use Aging Message in Place of Top Message 2", "Use Aging Message in Place of Top Message 3", "Use Aging Message in Place of Bottom Message 1", "Use Aging Message in Place of Bottom Message 2", "Use Aging Message in Place of Bottom Message 3", "Use Aging Message in Place of Bottom Message 4", "Use Aging Message in Place of Bottom Message 5"})
        Me.cboStatementAgingMessageOption.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboStatementAgingMessageOption.Size = New System.Drawing.Size(424, 20)
        Me.cboStatementAgingMessageOption.StyleController = Me.LayoutControlPracticePreferences
        Me.cboStatementAgingMessageOption.TabIndex = 146
        '
        'cboStatementAging
        '
        Me.cboStatementAging.EditValue = "Date Patient Was First Billed (Recommended)"
        Me.cboStatementAging.Location = New System.Drawing.Point(466, -262)
        Me.cboStatementAging.Name = "cboStatementAging"
        Me.cboStatementAging.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStatementAging.Properties.Items.AddRange(New Object() {"Date Patient Was First Billed (Recommended)", "Date of Service", "Date Insurance Made Full Payment", "Billing Created Date"})
        Me.cboStatementAging.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboStatementAging.Size = New System.Drawing.Size(424, 20)
        Me.cboStatementAging.StyleController = Me.LayoutControlPracticePreferences
        Me.cboStatementAging.TabIndex = 147
        '
        'udStatementBracket1
        '
        Me.udStatementBracket1.EditValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.udStatementBracket1.Location = New System.Drawing.Point(133, -170)
        Me.udStatementBracket1.Name = "udStatementBracket1"
        Me.udStatementBracket1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udStatementBracket1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.udStatementBracket1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.udStatementBracket1.Properties.IsFloatValue = False
        Me.udStatementBracket1.Properties.MaskSettings.Set("mask", "N0")
        Me.udStatementBracket1.Size = New System.Drawing.Size(125, 20)
        Me.udStatementBracket1.StyleController = Me.LayoutControlPracticePreferences
        Me.udStatementBracket1.TabIndex = 148
        '
        'udStatementBracket2
        '
        Me.udStatementBracket2.EditValue = New Decimal(New Integer() {60, 0, 0, 0})
        Me.udStatementBracket2.Location = New System.Drawing.Point(133, -146)
        Me.udStatementBracket2.Name = "udStatementBracket2"
        Me.udStatementBracket2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udStatementBracket2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.udStatementBracket2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.udStatementBracket2.Properties.IsFloatValue = False
        Me.udStatementBracket2.Properties.MaskSettings.Set("mask", "N0")
        Me.udStatementBracket2.Size = New System.Drawing.Size(125, 20)
        Me.udStatementBracket2.StyleController = Me.LayoutControlPracticePreferences
        Me.udStatementBracket2.TabIndex = 149
        '
        'udStatementBracket3
        '
        Me.udStatementBracket3.EditValue = New Decimal(New Integer() {90, 0, 0, 0})
        Me.udStatementBracket3.Location = New System.Drawing.Point(133, -122)
        Me.udStatementBracket3.Name = "udStatementBracket3"
        Me.udStatementBracket3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udStatementBracket3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.udStatementBracket3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.udStatementBracket3.Properties.IsFloatValue = False
        Me.udStatementBracket3.Properties.MaskSettings.Set("mask", "N0")
        Me.udStatementBracket3.Size = New System.Drawing.Size(125, 20)
        Me.udStatementBracket3.StyleController = Me.LayoutControlPracticePreferences
        Me.udStatementBracket3.TabIndex = 150
        '
        'udStatementBracket4
        '
        Me.udStatementBracket4.EditValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.udStatementBracket4.Location = New System.Drawing.Point(133, -98)
        Me.udStatementBracket4.Name = "udStatementBracket4"
        Me.udStatementBracket4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udStatementBracket4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.udStatementBracket4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.udStatementBracket4.Properties.IsFloatValue = False
        Me.udStatementBracket4.Properties.MaskSettings.Set("mask", "N0")
        Me.udStatementBracket4.Size = New System.Drawing.Size(125, 20)
        Me.udStatementBracket4.StyleController = Me.LayoutControlPracticePreferences
        Me.udStatementBracket4.TabIndex = 151
        '
        'cboERADefaultEntryDate
        '
        Me.cboERADefaultEntryDate.EditValue = "Use Today's Date (Default)"
        Me.cboERADefaultEntryDate.Location = New System.Drawing.Point(454, 508)
        Me.cboERADefaultEntryDate.Name = "cboERADefaultEntryDate"
        Me.cboERADefaultEntryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboERADefaultEntryDate.Properties.Items.AddRange(New Object() {"Use Today's Date (Default)", "Use Payment Date", "Use the Following Date", "Use the Default Entry Date in User Preferences"})
        Me.cboERADefaultEntryDate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboERADefaultEntryDate.Size = New System.Drawing.Size(256, 20)
        Me.cboERADefaultEntryDate.StyleController = Me.LayoutControlPracticePreferences
        Me.cboERADefaultEntryDate.TabIndex = 155
        '
        'dtpERAEntryDate
        '
        Me.dtpERAEntryDate.EditValue = Nothing
        Me.dtpERAEntryDate.Location = New System.Drawing.Point(771, 508)
        Me.dtpERAEntryDate.Name = "dtpERAEntryDate"
        Me.dtpERAEntryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpERAEntryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpERAEntryDate.Size = New System.Drawing.Size(131, 20)
        Me.dtpERAEntryDate.StyleController = Me.LayoutControlPracticePreferences
        Me.dtpERAEntryDate.TabIndex = 156
        '
        'ckERASecondaryPrimaryIns
        '
        Me.ckERASecondaryPrimaryIns.Location = New System.Drawing.Point(48, 581)
        Me.ckERASecondaryPrimaryIns.Name = "ckERASecondaryPrimaryIns"
        Me.ckERASecondaryPrimaryIns.Properties.Caption = "The payment must be from a primary insurance company"
        Me.ckERASecondaryPrimaryIns.Size = New System.Drawing.Size(842, 20)
        Me.ckERASecondaryPrimaryIns.StyleController = Me.LayoutControlPracticePreferences
        Me.ckERASecondaryPrimaryIns.TabIndex = 157
        '
        'ckERASecondarySecondaryIns
        '
        Me.ckERASecondarySecondaryIns.Location = New System.Drawing.Point(48, 605)
        Me.ckERASecondarySecondaryIns.Name = "ckERASecondarySecondaryIns"
        Me.ckERASecondarySecondaryIns.Properties.Caption = "The billing must have a secondary insurance company "
        Me.ckERASecondarySecondaryIns.Size = New System.Drawing.Size(842, 20)
        Me.ckERASecondarySecondaryIns.StyleController = Me.LayoutControlPracticePreferences
        Me.ckERASecondarySecondaryIns.TabIndex = 158
        '
        'ckERASecondaryNotForwarded
        '
        Me.ckERASecondaryNotForwarded.Location = New System.Drawing.Point(48, 629)
        Me.ckERASecondaryNotForwarded.Name = "ckERASecondaryNotForwarded"
        Me.ckERASecondaryNotForwarded.Properties.Caption = "The ERA should not state that claim information was forwarded"
        Me.ckERASecondaryNotForwarded.Size = New System.Drawing.Size(842, 20)
        Me.ckERASecondaryNotForwarded.StyleController = Me.LayoutControlPracticePreferences
        Me.ckERASecondaryNotForwarded.TabIndex = 159
        '
        'ckERASecondaryHasBalance
        '
        Me.ckERASecondaryHasBalance.Location = New System.Drawing.Point(48, 653)
        Me.ckERASecondaryHasBalance.Name = "ckERASecondaryHasBalance"
        Me.ckERASecondaryHasBalance.Properties.Caption = "The Bill Still Has a Balance Due"
        Me.ckERASecondaryHasBalance.Size = New System.Drawing.Size(842, 20)
        Me.ckERASecondaryHasBalance.StyleController = Me.LayoutControlPracticePreferences
        Me.ckERASecondaryHasBalance.TabIndex = 160
        '
        'cboERASecondaryCatCode
        '
        Me.cboERASecondaryCatCode.EditValue = "Do Not Add Billing Category Code"
        Me.cboERASecondaryCatCode.Location = New System.Drawing.Point(160, 677)
        Me.cboERASecondaryCatCode.Name = "cboERASecondaryCatCode"
        Me.cboERASecondaryCatCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboERASecondaryCatCode.Properties.Items.AddRange(New Object() {"Do Not Add Billing Category Code", "Always Add Billing Category Code", "Add Billing Category Code Only If Empty"})
        Me.cboERASecondaryCatCode.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboERASecondaryCatCode.Size = New System.Drawing.Size(435, 20)
        Me.cboERASecondaryCatCode.StyleController = Me.LayoutControlPracticePreferences
        Me.cboERASecondaryCatCode.TabIndex = 161
        '
        'ckERAIgnoreMathCheck
        '
        Me.ckERAIgnoreMathCheck.Location = New System.Drawing.Point(48, 745)
        Me.ckERAIgnoreMathCheck.Name = "ckERAIgnoreMathCheck"
        Me.ckERAIgnoreMathCheck.Properties.Caption = "Use line item payment information even when it doesn't match claim payment totals " &
    "(NOT Recommended)"
        Me.ckERAIgnoreMathCheck.Size = New System.Drawing.Size(842, 20)
        Me.ckERAIgnoreMathCheck.StyleController = Me.LayoutControlPracticePreferences
        Me.ckERAIgnoreMathCheck.TabIndex = 163
        '
        'ckERAUseNegativePayments
        '
        Me.ckERAUseNegativePayments.Location = New System.Drawing.Point(48, 769)
        Me.ckERAUseNegativePayments.Name = "ckERAUseNegativePayments"
        Me.ckERAUseNegativePayments.Properties.Caption = "Process Charge Backs as Negative Insurance Payments instead of using the Charge B" &
    "ack Code"
        Me.ckERAUseNegativePayments.Size = New System.Drawing.Size(842, 20)
        Me.ckERAUseNegativePayments.StyleController = Me.LayoutControlPracticePreferences
        Me.ckERAUseNegativePayments.TabIndex = 164
        '
        'ckERAApplyToChargeLines
        '
        Me.ckERAApplyToChargeLines.Location = New System.Drawing.Point(48, 793)
        Me.ckERAApplyToChargeLines.Name = "ckERAApplyToChargeLines"
        Me.ckERAApplyToChargeLines.Properties.Caption = "Post detail item payments to the charge lines even if they don't match the claim " &
    "payment amount"
        Me.ckERAApplyToChargeLines.Size = New System.Drawing.Size(842, 20)
        Me.ckERAApplyToChargeLines.StyleController = Me.LayoutControlPracticePreferences
        Me.ckERAApplyToChargeLines.TabIndex = 165
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgPreferences})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(938, 2192)
        Me.Root.TextVisible = False
        '
        'lcgPreferences
        '
        Me.lcgPreferences.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Expand All", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Collapse All", True, GroupBoxButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgPreferences.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgPreferences.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgPatientChart, Me.lcgDefaultEDI, Me.lcgReportTemplateDocs, Me.lcgVisitNotes, Me.lcgEligibility, Me.lcgDefaults, Me.lcgStatementOptions, Me.lcgERAOptions})
        Me.lcgPreferences.Location = New System.Drawing.Point(0, 0)
        Me.lcgPreferences.Name = "lcgPreferences"
        Me.lcgPreferences.Size = New System.Drawing.Size(918, 2172)
        Me.lcgPreferences.Text = "Preferences"
        '
        'lcgPatientChart
        '
        Me.lcgPatientChart.ExpandButtonVisible = True
        Me.lcgPatientChart.ExpandOnDoubleClick = True
        Me.lcgPatientChart.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgPatientChart.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciShowPastMedicalHistory, Me.lciShowMedicationList, Me.lcgAutoChart})
        Me.lcgPatientChart.Location = New System.Drawing.Point(0, 0)
        Me.lcgPatientChart.Name = "lcgPatientChart"
        Me.lcgPatientChart.Size = New System.Drawing.Size(894, 238)
        Me.lcgPatientChart.Text = "Patient Chart"
        '
        'lciShowPastMedicalHistory
        '
        Me.lciShowPastMedicalHistory.Control = Me.ckShowPMHx
        Me.lciShowPastMedicalHistory.Location = New System.Drawing.Point(0, 146)
        Me.lciShowPastMedicalHistory.Name = "lciShowPastMedicalHistory"
        Me.lciShowPastMedicalHistory.Size = New System.Drawing.Size(870, 24)
        Me.lciShowPastMedicalHistory.TextVisible = False
        '
        'lciShowMedicationList
        '
        Me.lciShowMedicationList.Control = Me.ckShowMedList
        Me.lciShowMedicationList.Location = New System.Drawing.Point(0, 170)
        Me.lciShowMedicationList.Name = "lciShowMedicationList"
        Me.lciShowMedicationList.Size = New System.Drawing.Size(870, 24)
        Me.lciShowMedicationList.TextVisible = False
        '
        'lcgAutoChart
        '
        Me.lcgAutoChart.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add Step", True, GroupBoxButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Remove Step", True, GroupBoxButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Up", True, GroupBoxButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Down", True, GroupBoxButtonImageOptions6, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgAutoChart.ExpandButtonVisible = True
        Me.lcgAutoChart.ExpandOnDoubleClick = True
        Me.lcgAutoChart.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgAutoChart.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciAutoChartBuilder, Me.lciHighestChartNumber, Me.lciACBExample, Me.lciAutoChartSpecs})
        Me.lcgAutoChart.Location = New System.Drawing.Point(0, 0)
        Me.lcgAutoChart.Name = "lcgAutoChart"
        Me.lcgAutoChart.Size = New System.Drawing.Size(870, 146)
        Me.lcgAutoChart.Text = "Automatic Chart Builder"
        '
        'lciAutoChartBuilder
        '
        Me.lciAutoChartBuilder.Control = Me.flxAutoChart
        Me.lciAutoChartBuilder.Location = New System.Drawing.Point(0, 0)
        Me.lciAutoChartBuilder.MinSize = New System.Drawing.Size(419, 100)
        Me.lciAutoChartBuilder.Name = "lciAutoChartBuilder"
        Me.lciAutoChartBuilder.Size = New System.Drawing.Size(435, 100)
        Me.lciAutoChartBuilder.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciAutoChartBuilder.Text = "Auto Chart Builder"
        Me.lciAutoChartBuilder.TextVisible = False
        '
        'lciHighestChartNumber
        '
        Me.lciHighestChartNumber.Control = Me.txtHighestChart
        Me.lciHighestChartNumber.Location = New System.Drawing.Point(435, 0)
        Me.lciHighestChartNumber.MaxSize = New System.Drawing.Size(0, 24)
        Me.lciHighestChartNumber.MinSize = New System.Drawing.Size(165, 24)
        Me.lciHighestChartNumber.Name = "lciHighestChartNumber"
        Me.lciHighestChartNumber.Size = New System.Drawing.Size(411, 24)
        Me.lciHighestChartNumber.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciHighestChartNumber.Text = "Highest Chart Number"
        Me.lciHighestChartNumber.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciHighestChartNumber.TextSize = New System.Drawing.Size(106, 13)
        Me.lciHighestChartNumber.TextToControlDistance = 5
        '
        'lciACBExample
        '
        Me.lciACBExample.Control = Me.txtACBExampleChart
        Me.lciACBExample.Location = New System.Drawing.Point(435, 76)
        Me.lciACBExample.MaxSize = New System.Drawing.Size(0, 24)
        Me.lciACBExample.MinSize = New System.Drawing.Size(155, 24)
        Me.lciACBExample.Name = "lciACBExample"
        Me.lciACBExample.Size = New System.Drawing.Size(411, 24)
        Me.lciACBExample.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciACBExample.Text = "Example Auto Chart"
        Me.lciACBExample.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciACBExample.TextSize = New System.Drawing.Size(96, 13)
        Me.lciACBExample.TextToControlDistance = 5
        '
        'lciAutoChartSpecs
        '
        Me.lciAutoChartSpecs.Control = Me.txtAutoChartSpecs
        Me.lciAutoChartSpecs.Location = New System.Drawing.Point(435, 24)
        Me.lciAutoChartSpecs.Name = "lciAutoChartSpecs"
        Me.lciAutoChartSpecs.Size = New System.Drawing.Size(411, 52)
        Me.lciAutoChartSpecs.TextVisible = False
        '
        'lcgDefaultEDI
        '
        Me.lcgDefaultEDI.ExpandButtonVisible = True
        Me.lcgDefaultEDI.ExpandOnDoubleClick = True
        Me.lcgDefaultEDI.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgDefaultEDI.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciClaimConnection, Me.lciEigConnection, Me.lciRTEigConnection, Me.lciStatementConnection})
        Me.lcgDefaultEDI.Location = New System.Drawing.Point(0, 238)
        Me.lcgDefaultEDI.Name = "lcgDefaultEDI"
        Me.lcgDefaultEDI.Size = New System.Drawing.Size(894, 140)
        Me.lcgDefaultEDI.Text = "Default EDI Connections"
        '
        'lciClaimConnection
        '
        Me.lciClaimConnection.Control = Me.lupClaimConnection
        Me.lciClaimConnection.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciClaimConnection.CustomizationFormText = "Claim EDI Connection"
        Me.lciClaimConnection.Location = New System.Drawing.Point(0, 0)
        Me.lciClaimConnection.Name = "lciClaimConnection"
        Me.lciClaimConnection.Size = New System.Drawing.Size(870, 24)
        Me.lciClaimConnection.Text = "Claim Connection"
        Me.lciClaimConnection.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciEigConnection
        '
        Me.lciEigConnection.Control = Me.lupEligConnection
        Me.lciEigConnection.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciEigConnection.CustomizationFormText = "Batch Eigibility EDI Connection"
        Me.lciEigConnection.Location = New System.Drawing.Point(0, 24)
        Me.lciEigConnection.Name = "lciEigConnection"
        Me.lciEigConnection.Size = New System.Drawing.Size(870, 24)
        Me.lciEigConnection.Text = "Batch Eigibility Connection"
        Me.lciEigConnection.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciRTEigConnection
        '
        Me.lciRTEigConnection.Control = Me.lupRTEligConnection
        Me.lciRTEigConnection.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciRTEigConnection.CustomizationFormText = "Batch Eigibility EDI Connection"
        Me.lciRTEigConnection.Location = New System.Drawing.Point(0, 48)
        Me.lciRTEigConnection.Name = "lciRTEigConnection"
        Me.lciRTEigConnection.Size = New System.Drawing.Size(870, 24)
        Me.lciRTEigConnection.Text = "Real Time Eigibility Connection"
        Me.lciRTEigConnection.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciStatementConnection
        '
        Me.lciStatementConnection.Control = Me.lupStatementConnection
        Me.lciStatementConnection.Location = New System.Drawing.Point(0, 72)
        Me.lciStatementConnection.Name = "lciStatementConnection"
        Me.lciStatementConnection.Size = New System.Drawing.Size(870, 24)
        Me.lciStatementConnection.Text = "Electronic Statement Connection"
        Me.lciStatementConnection.TextSize = New System.Drawing.Size(414, 13)
        '
        'lcgReportTemplateDocs
        '
        Me.lcgReportTemplateDocs.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Modify Documents Available", True, GroupBoxButtonImageOptions7, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgReportTemplateDocs.ExpandButtonVisible = True
        Me.lcgReportTemplateDocs.ExpandOnDoubleClick = True
        Me.lcgReportTemplateDocs.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgReportTemplateDocs.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDefaultInitialExam, Me.lciDefaultDailyNote, Me.lciDefaultProgressReport, Me.lciDefaultAnnualReport, Me.lciDefaultDischarge, Me.lciDefaultExercise})
        Me.lcgReportTemplateDocs.Location = New System.Drawing.Point(0, 1455)
        Me.lcgReportTemplateDocs.Name = "lcgReportTemplateDocs"
        Me.lcgReportTemplateDocs.Size = New System.Drawing.Size(894, 190)
        Me.lcgReportTemplateDocs.Text = "Report Template Documents"
        '
        'lciDefaultInitialExam
        '
        Me.lciDefaultInitialExam.Control = Me.cboInitialReport
        Me.lciDefaultInitialExam.Location = New System.Drawing.Point(0, 0)
        Me.lciDefaultInitialExam.Name = "lciDefaultInitialExam"
        Me.lciDefaultInitialExam.Size = New System.Drawing.Size(870, 24)
        Me.lciDefaultInitialExam.Text = "Default Initial Exam"
        Me.lciDefaultInitialExam.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciDefaultDailyNote
        '
        Me.lciDefaultDailyNote.Control = Me.cboDailyReport
        Me.lciDefaultDailyNote.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDefaultDailyNote.CustomizationFormText = "lciDefaultInitialExam"
        Me.lciDefaultDailyNote.Location = New System.Drawing.Point(0, 24)
        Me.lciDefaultDailyNote.Name = "lciDefaultDailyNote"
        Me.lciDefaultDailyNote.Size = New System.Drawing.Size(870, 24)
        Me.lciDefaultDailyNote.Text = "Default Daily Note"
        Me.lciDefaultDailyNote.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciDefaultProgressReport
        '
        Me.lciDefaultProgressReport.Control = Me.cboProgessReport
        Me.lciDefaultProgressReport.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDefaultProgressReport.CustomizationFormText = "lciDefaultInitialExam"
        Me.lciDefaultProgressReport.Location = New System.Drawing.Point(0, 48)
        Me.lciDefaultProgressReport.Name = "lciDefaultProgressReport"
        Me.lciDefaultProgressReport.Size = New System.Drawing.Size(870, 24)
        Me.lciDefaultProgressReport.Text = "Default Progress Report"
        Me.lciDefaultProgressReport.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciDefaultAnnualReport
        '
        Me.lciDefaultAnnualReport.Control = Me.cboAnnualReport
        Me.lciDefaultAnnualReport.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDefaultAnnualReport.CustomizationFormText = "lciDefaultInitialExam"
        Me.lciDefaultAnnualReport.Location = New System.Drawing.Point(0, 72)
        Me.lciDefaultAnnualReport.Name = "lciDefaultAnnualReport"
        Me.lciDefaultAnnualReport.Size = New System.Drawing.Size(870, 24)
        Me.lciDefaultAnnualReport.Text = "Default Annual Report"
        Me.lciDefaultAnnualReport.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciDefaultDischarge
        '
        Me.lciDefaultDischarge.Control = Me.cboDischargeReport
        Me.lciDefaultDischarge.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDefaultDischarge.CustomizationFormText = "lciDefaultInitialExam"
        Me.lciDefaultDischarge.Location = New System.Drawing.Point(0, 96)
        Me.lciDefaultDischarge.Name = "lciDefaultDischarge"
        Me.lciDefaultDischarge.Size = New System.Drawing.Size(870, 24)
        Me.lciDefaultDischarge.Text = "Default Discharge Report"
        Me.lciDefaultDischarge.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciDefaultExercise
        '
        Me.lciDefaultExercise.Control = Me.cboExercisePrintout
        Me.lciDefaultExercise.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDefaultExercise.CustomizationFormText = "lciDefaultInitialExam"
        Me.lciDefaultExercise.Location = New System.Drawing.Point(0, 120)
        Me.lciDefaultExercise.Name = "lciDefaultExercise"
        Me.lciDefaultExercise.Size = New System.Drawing.Size(870, 24)
        Me.lciDefaultExercise.Text = "Exercise Printout"
        Me.lciDefaultExercise.TextSize = New System.Drawing.Size(414, 13)
        '
        'lcgVisitNotes
        '
        Me.lcgVisitNotes.ExpandButtonVisible = True
        Me.lcgVisitNotes.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgVisitNotes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDataWithNoValue, Me.lciDoNotHighlightHeaders, Me.lblGoals, Me.lciShortTermGoals, Me.lciLongTermGoals})
        Me.lcgVisitNotes.Location = New System.Drawing.Point(0, 1645)
        Me.lcgVisitNotes.Name = "lcgVisitNotes"
        Me.lcgVisitNotes.Size = New System.Drawing.Size(894, 116)
        Me.lcgVisitNotes.Text = "Visit Notes"
        '
        'lciDataWithNoValue
        '
        Me.lciDataWithNoValue.Control = Me.cboDataNoValue
        Me.lciDataWithNoValue.Location = New System.Drawing.Point(0, 0)
        Me.lciDataWithNoValue.Name = "lciDataWithNoValue"
        Me.lciDataWithNoValue.Size = New System.Drawing.Size(870, 24)
        Me.lciDataWithNoValue.Text = "When saving in visit grids with no current value"
        Me.lciDataWithNoValue.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciDoNotHighlightHeaders
        '
        Me.lciDoNotHighlightHeaders.Control = Me.ckNoHighlight
        Me.lciDoNotHighlightHeaders.Location = New System.Drawing.Point(0, 24)
        Me.lciDoNotHighlightHeaders.Name = "lciDoNotHighlightHeaders"
        Me.lciDoNotHighlightHeaders.Size = New System.Drawing.Size(870, 24)
        Me.lciDoNotHighlightHeaders.TextVisible = False
        '
        'lblGoals
        '
        Me.lblGoals.Location = New System.Drawing.Point(0, 48)
        Me.lblGoals.Name = "lblGoals"
        Me.lblGoals.Size = New System.Drawing.Size(418, 24)
        Me.lblGoals.Text = "Items selected as a goal in the Visit Notes Screen should copy to "
        Me.lblGoals.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciShortTermGoals
        '
        Me.lciShortTermGoals.Control = Me.ckShortTermGoals
        Me.lciShortTermGoals.Location = New System.Drawing.Point(418, 48)
        Me.lciShortTermGoals.Name = "lciShortTermGoals"
        Me.lciShortTermGoals.Size = New System.Drawing.Size(109, 24)
        Me.lciShortTermGoals.TextVisible = False
        '
        'lciLongTermGoals
        '
        Me.lciLongTermGoals.Control = Me.ckLongTermGoals
        Me.lciLongTermGoals.Location = New System.Drawing.Point(527, 48)
        Me.lciLongTermGoals.Name = "lciLongTermGoals"
        Me.lciLongTermGoals.Size = New System.Drawing.Size(343, 24)
        Me.lciLongTermGoals.TextVisible = False
        '
        'lcgEligibility
        '
        Me.lcgEligibility.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Up", True, GroupBoxButtonImageOptions8, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Move Down", True, GroupBoxButtonImageOptions9, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgEligibility.ExpandButtonVisible = True
        Me.lcgEligibility.ExpandOnDoubleClick = True
        Me.lcgEligibility.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgEligibility.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciEligibilitySpecialties})
        Me.lcgEligibility.Location = New System.Drawing.Point(0, 1259)
        Me.lcgEligibility.Name = "lcgEligibility"
        Me.lcgEligibility.Size = New System.Drawing.Size(894, 196)
        Me.lcgEligibility.Text = "Eligibility Specialties"
        '
        'lciEligibilitySpecialties
        '
        Me.lciEligibilitySpecialties.Control = Me.flxEligibilitySpecialties
        Me.lciEligibilitySpecialties.Location = New System.Drawing.Point(0, 0)
        Me.lciEligibilitySpecialties.MinSize = New System.Drawing.Size(104, 150)
        Me.lciEligibilitySpecialties.Name = "lciEligibilitySpecialties"
        Me.lciEligibilitySpecialties.Size = New System.Drawing.Size(870, 150)
        Me.lciEligibilitySpecialties.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciEligibilitySpecialties.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciEligibilitySpecialties.TextVisible = False
        '
        'lcgDefaults
        '
        Me.lcgDefaults.ExpandButtonVisible = True
        Me.lcgDefaults.ExpandOnDoubleClick = True
        Me.lcgDefaults.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgDefaults.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDefaultProvider, Me.lcgClaimFormats, Me.lciDefaultSuperbill, Me.licPOS})
        Me.lcgDefaults.Location = New System.Drawing.Point(0, 378)
        Me.lcgDefaults.Name = "lcgDefaults"
        Me.lcgDefaults.Size = New System.Drawing.Size(894, 273)
        Me.lcgDefaults.Text = "Defaults"
        '
        'lciDefaultProvider
        '
        Me.lciDefaultProvider.Control = Me.sluDefaultProvider
        Me.lciDefaultProvider.Location = New System.Drawing.Point(0, 0)
        Me.lciDefaultProvider.Name = "lciDefaultProvider"
        Me.lciDefaultProvider.Size = New System.Drawing.Size(870, 24)
        Me.lciDefaultProvider.Text = "Provider"
        Me.lciDefaultProvider.TextSize = New System.Drawing.Size(414, 13)
        '
        'lcgClaimFormats
        '
        Me.lcgClaimFormats.ExpandButtonVisible = True
        Me.lcgClaimFormats.ExpandOnDoubleClick = True
        Me.lcgClaimFormats.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgClaimFormats.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDefaultReport1, Me.lciDefaultReport2, Me.lciDefaultReport3, Me.lciXmit1, Me.lciXmit2, Me.lciXmit3, Me.lblPaper, Me.lblElectronic, Me.EmptySpaceItem1, Me.lciDefaultStatement, Me.lciXmitStatement})
        Me.lcgClaimFormats.Location = New System.Drawing.Point(0, 48)
        Me.lcgClaimFormats.Name = "lcgClaimFormats"
        Me.lcgClaimFormats.Size = New System.Drawing.Size(870, 157)
        Me.lcgClaimFormats.Text = "Claim Formats"
        '
        'lciDefaultReport1
        '
        Me.lciDefaultReport1.Control = Me.sluDefaultReport1
        Me.lciDefaultReport1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDefaultReport1.CustomizationFormText = "Default Form for Primary Claims"
        Me.lciDefaultReport1.Location = New System.Drawing.Point(0, 17)
        Me.lciDefaultReport1.Name = "lciDefaultReport1"
        Me.lciDefaultReport1.Size = New System.Drawing.Size(428, 24)
        Me.lciDefaultReport1.Text = "Primary Claims"
        Me.lciDefaultReport1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciDefaultReport1.TextSize = New System.Drawing.Size(100, 13)
        Me.lciDefaultReport1.TextToControlDistance = 5
        '
        'lciDefaultReport2
        '
        Me.lciDefaultReport2.Control = Me.sluDefaultReport2
        Me.lciDefaultReport2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDefaultReport2.CustomizationFormText = "Default Form for Secondary Claims"
        Me.lciDefaultReport2.Location = New System.Drawing.Point(0, 41)
        Me.lciDefaultReport2.Name = "lciDefaultReport2"
        Me.lciDefaultReport2.Size = New System.Drawing.Size(428, 24)
        Me.lciDefaultReport2.Text = "Secondary Claims"
        Me.lciDefaultReport2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciDefaultReport2.TextSize = New System.Drawing.Size(100, 13)
        Me.lciDefaultReport2.TextToControlDistance = 5
        '
        'lciDefaultReport3
        '
        Me.lciDefaultReport3.Control = Me.sluDefaultReport3
        Me.lciDefaultReport3.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDefaultReport3.CustomizationFormText = "Default Form for Tertiary Claims"
        Me.lciDefaultReport3.Location = New System.Drawing.Point(0, 65)
        Me.lciDefaultReport3.Name = "lciDefaultReport3"
        Me.lciDefaultReport3.Size = New System.Drawing.Size(428, 24)
        Me.lciDefaultReport3.Text = "Tertiary Claims"
        Me.lciDefaultReport3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciDefaultReport3.TextSize = New System.Drawing.Size(100, 13)
        Me.lciDefaultReport3.TextToControlDistance = 5
        '
        'lciXmit1
        '
        Me.lciXmit1.Control = Me.sluXmit1
        Me.lciXmit1.Location = New System.Drawing.Point(428, 17)
        Me.lciXmit1.Name = "lciXmit1"
        Me.lciXmit1.Size = New System.Drawing.Size(418, 24)
        Me.lciXmit1.TextVisible = False
        '
        'lciXmit2
        '
        Me.lciXmit2.Control = Me.sluXmit2
        Me.lciXmit2.Location = New System.Drawing.Point(428, 41)
        Me.lciXmit2.Name = "lciXmit2"
        Me.lciXmit2.Size = New System.Drawing.Size(418, 24)
        Me.lciXmit2.TextVisible = False
        '
        'lciXmit3
        '
        Me.lciXmit3.Control = Me.sluXmit3
        Me.lciXmit3.Location = New System.Drawing.Point(428, 65)
        Me.lciXmit3.Name = "lciXmit3"
        Me.lciXmit3.Size = New System.Drawing.Size(418, 24)
        Me.lciXmit3.TextVisible = False
        '
        'lblPaper
        '
        Me.lblPaper.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lblPaper.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblPaper.Location = New System.Drawing.Point(10, 0)
        Me.lblPaper.Name = "lblPaper"
        Me.lblPaper.Size = New System.Drawing.Size(418, 17)
        Me.lblPaper.Text = "Paper"
        Me.lblPaper.TextSize = New System.Drawing.Size(414, 13)
        '
        'lblElectronic
        '
        Me.lblElectronic.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lblElectronic.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblElectronic.Location = New System.Drawing.Point(428, 0)
        Me.lblElectronic.Name = "lblElectronic"
        Me.lblElectronic.Size = New System.Drawing.Size(418, 17)
        Me.lblElectronic.Text = "Electronic \ File Based"
        Me.lblElectronic.TextSize = New System.Drawing.Size(414, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(10, 17)
        '
        'lciDefaultStatement
        '
        Me.lciDefaultStatement.Control = Me.sluDefaultStatement
        Me.lciDefaultStatement.Location = New System.Drawing.Point(0, 89)
        Me.lciDefaultStatement.Name = "lciDefaultStatement"
        Me.lciDefaultStatement.Size = New System.Drawing.Size(428, 24)
        Me.lciDefaultStatement.Text = "Default Statement"
        Me.lciDefaultStatement.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciDefaultStatement.TextSize = New System.Drawing.Size(100, 20)
        Me.lciDefaultStatement.TextToControlDistance = 5
        '
        'lciXmitStatement
        '
        Me.lciXmitStatement.Control = Me.sluXmitStatement
        Me.lciXmitStatement.Location = New System.Drawing.Point(428, 89)
        Me.lciXmitStatement.Name = "lciXmitStatement"
        Me.lciXmitStatement.Size = New System.Drawing.Size(418, 24)
        Me.lciXmitStatement.TextVisible = False
        '
        'lciDefaultSuperbill
        '
        Me.lciDefaultSuperbill.Control = Me.sluDefaultSuperbill
        Me.lciDefaultSuperbill.Location = New System.Drawing.Point(0, 205)
        Me.lciDefaultSuperbill.Name = "lciDefaultSuperbill"
        Me.lciDefaultSuperbill.Size = New System.Drawing.Size(870, 24)
        Me.lciDefaultSuperbill.Text = "Superbill"
        Me.lciDefaultSuperbill.TextSize = New System.Drawing.Size(414, 13)
        '
        'licPOS
        '
        Me.licPOS.Control = Me.lupPOS
        Me.licPOS.Location = New System.Drawing.Point(0, 24)
        Me.licPOS.Name = "licPOS"
        Me.licPOS.Size = New System.Drawing.Size(870, 24)
        Me.licPOS.Text = "POS Code for New Transaction Codes"
        Me.licPOS.TextSize = New System.Drawing.Size(414, 13)
        '
        'lcgStatementOptions
        '
        Me.lcgStatementOptions.ExpandButtonVisible = True
        Me.lcgStatementOptions.ExpandOnDoubleClick = True
        Me.lcgStatementOptions.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgStatementOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciStatementColor, Me.lciVisa, Me.lciAmericanExpress, Me.lciDiscover, Me.lciMastercard, Me.lblStatementCreditCards, Me.lciStatementCCSecurityMessage, Me.lciStatementPrintSummary, Me.lciStatementPrintAging, Me.lblStatementOptionalSections, Me.lcgStatementMessages, Me.lcgStatementAging, Me.lcgStatementAgingBrackets})
        Me.lcgStatementOptions.Location = New System.Drawing.Point(0, 651)
        Me.lcgStatementOptions.Name = "lcgStatementOptions"
        Me.lcgStatementOptions.Size = New System.Drawing.Size(894, 608)
        Me.lcgStatementOptions.Text = "Statement Options"
        '
        'lciStatementColor
        '
        Me.lciStatementColor.Control = Me.cboStatementColor
        Me.lciStatementColor.Location = New System.Drawing.Point(0, 0)
        Me.lciStatementColor.Name = "lciStatementColor"
        Me.lciStatementColor.Size = New System.Drawing.Size(870, 24)
        Me.lciStatementColor.Text = "Statement Color"
        Me.lciStatementColor.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciVisa
        '
        Me.lciVisa.Control = Me.ckStatementVisa
        Me.lciVisa.Location = New System.Drawing.Point(418, 24)
        Me.lciVisa.Name = "lciVisa"
        Me.lciVisa.Size = New System.Drawing.Size(46, 24)
        Me.lciVisa.TextVisible = False
        '
        'lciAmericanExpress
        '
        Me.lciAmericanExpress.Control = Me.ckStatementAmericanExpress
        Me.lciAmericanExpress.Location = New System.Drawing.Point(545, 24)
        Me.lciAmericanExpress.Name = "lciAmericanExpress"
        Me.lciAmericanExpress.Size = New System.Drawing.Size(112, 24)
        Me.lciAmericanExpress.TextVisible = False
        '
        'lciDiscover
        '
        Me.lciDiscover.Control = Me.ckStatementDiscover
        Me.lciDiscover.Location = New System.Drawing.Point(657, 24)
        Me.lciDiscover.Name = "lciDiscover"
        Me.lciDiscover.Size = New System.Drawing.Size(68, 24)
        Me.lciDiscover.TextVisible = False
        '
        'lciMastercard
        '
        Me.lciMastercard.Control = Me.ckStatementMastercard
        Me.lciMastercard.Location = New System.Drawing.Point(464, 24)
        Me.lciMastercard.Name = "lciMastercard"
        Me.lciMastercard.Size = New System.Drawing.Size(81, 24)
        Me.lciMastercard.TextVisible = False
        '
        'lblStatementCreditCards
        '
        Me.lblStatementCreditCards.Location = New System.Drawing.Point(0, 24)
        Me.lblStatementCreditCards.Name = "lblStatementCreditCards"
        Me.lblStatementCreditCards.Size = New System.Drawing.Size(418, 24)
        Me.lblStatementCreditCards.Text = "Credit Cards Accepted"
        Me.lblStatementCreditCards.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciStatementCCSecurityMessage
        '
        Me.lciStatementCCSecurityMessage.Control = Me.txtStatementCCSecurityMessage
        Me.lciStatementCCSecurityMessage.Location = New System.Drawing.Point(725, 24)
        Me.lciStatementCCSecurityMessage.Name = "lciStatementCCSecurityMessage"
        Me.lciStatementCCSecurityMessage.Size = New System.Drawing.Size(145, 24)
        Me.lciStatementCCSecurityMessage.Text = "Security Message"
        Me.lciStatementCCSecurityMessage.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciStatementCCSecurityMessage.TextSize = New System.Drawing.Size(84, 13)
        Me.lciStatementCCSecurityMessage.TextToControlDistance = 3
        '
        'lciStatementPrintSummary
        '
        Me.lciStatementPrintSummary.Control = Me.ckStatementPrintSummary
        Me.lciStatementPrintSummary.Location = New System.Drawing.Point(418, 48)
        Me.lciStatementPrintSummary.Name = "lciStatementPrintSummary"
        Me.lciStatementPrintSummary.Size = New System.Drawing.Size(239, 24)
        Me.lciStatementPrintSummary.TextVisible = False
        '
        'lciStatementPrintAging
        '
        Me.lciStatementPrintAging.Control = Me.ckStatementPrintAging
        Me.lciStatementPrintAging.Location = New System.Drawing.Point(657, 48)
        Me.lciStatementPrintAging.Name = "lciStatementPrintAging"
        Me.lciStatementPrintAging.Size = New System.Drawing.Size(213, 24)
        Me.lciStatementPrintAging.TextVisible = False
        '
        'lblStatementOptionalSections
        '
        Me.lblStatementOptionalSections.Location = New System.Drawing.Point(0, 48)
        Me.lblStatementOptionalSections.Name = "lblStatementOptionalSections"
        Me.lblStatementOptionalSections.Size = New System.Drawing.Size(418, 24)
        Me.lblStatementOptionalSections.Text = "Optional Statement Sections"
        Me.lblStatementOptionalSections.TextSize = New System.Drawing.Size(414, 13)
        '
        'lcgStatementMessages
        '
        Me.lcgStatementMessages.ExpandButtonVisible = True
        Me.lcgStatementMessages.ExpandOnDoubleClick = True
        Me.lcgStatementMessages.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgStatementMessages.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTopMessage1, Me.lciTopMessage2, Me.lciTopMessage3, Me.lciBottomMessage1, Me.lciBottomMessage2, Me.lciBottomMessage3, Me.lciBottomMessage4, Me.lciBottomMessage5})
        Me.lcgStatementMessages.Location = New System.Drawing.Point(0, 72)
        Me.lcgStatementMessages.Name = "lcgStatementMessages"
        Me.lcgStatementMessages.Size = New System.Drawing.Size(870, 236)
        Me.lcgStatementMessages.Text = "Statement Messages"
        '
        'lciTopMessage1
        '
        Me.lciTopMessage1.Control = Me.txtStatementTopMessage1
        Me.lciTopMessage1.Location = New System.Drawing.Point(0, 0)
        Me.lciTopMessage1.Name = "lciTopMessage1"
        Me.lciTopMessage1.Size = New System.Drawing.Size(846, 24)
        Me.lciTopMessage1.Text = "Top Message 1"
        Me.lciTopMessage1.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciTopMessage2
        '
        Me.lciTopMessage2.Control = Me.txtStatementTopMessage2
        Me.lciTopMessage2.Location = New System.Drawing.Point(0, 24)
        Me.lciTopMessage2.Name = "lciTopMessage2"
        Me.lciTopMessage2.Size = New System.Drawing.Size(846, 24)
        Me.lciTopMessage2.Text = "Top Message 2"
        Me.lciTopMessage2.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciTopMessage3
        '
        Me.lciTopMessage3.Control = Me.txtStatementTopMessage3
        Me.lciTopMessage3.Location = New System.Drawing.Point(0, 48)
        Me.lciTopMessage3.Name = "lciTopMessage3"
        Me.lciTopMessage3.Size = New System.Drawing.Size(846, 24)
        Me.lciTopMessage3.Text = "Top Message 3"
        Me.lciTopMessage3.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciBottomMessage1
        '
        Me.lciBottomMessage1.Control = Me.txtStatementBottomMessage1
        Me.lciBottomMessage1.Location = New System.Drawing.Point(0, 72)
        Me.lciBottomMessage1.Name = "lciBottomMessage1"
        Me.lciBottomMessage1.Size = New System.Drawing.Size(846, 24)
        Me.lciBottomMessage1.Text = "Bottom Message 1"
        Me.lciBottomMessage1.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciBottomMessage2
        '
        Me.lciBottomMessage2.Control = Me.txtStatementBottomMessage2
        Me.lciBottomMessage2.Location = New System.Drawing.Point(0, 96)
        Me.lciBottomMessage2.Name = "lciBottomMessage2"
        Me.lciBottomMessage2.Size = New System.Drawing.Size(846, 24)
        Me.lciBottomMessage2.Text = "Bottom Message 2"
        Me.lciBottomMessage2.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciBottomMessage3
        '
        Me.lciBottomMessage3.Control = Me.txtStatementBottomMessage3
        Me.lciBottomMessage3.Location = New System.Drawing.Point(0, 120)
        Me.lciBottomMessage3.Name = "lciBottomMessage3"
        Me.lciBottomMessage3.Size = New System.Drawing.Size(846, 24)
        Me.lciBottomMessage3.Text = "Bottom Message 3"
        Me.lciBottomMessage3.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciBottomMessage4
        '
        Me.lciBottomMessage4.Control = Me.txtStatementBottomMessage4
        Me.lciBottomMessage4.Location = New System.Drawing.Point(0, 144)
        Me.lciBottomMessage4.Name = "lciBottomMessage4"
        Me.lciBottomMessage4.Size = New System.Drawing.Size(846, 24)
        Me.lciBottomMessage4.Text = "Bottom Message 4"
        Me.lciBottomMessage4.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciBottomMessage5
        '
        Me.lciBottomMessage5.Control = Me.txtStatementBottomMessage5
        Me.lciBottomMessage5.Location = New System.Drawing.Point(0, 168)
        Me.lciBottomMessage5.Name = "lciBottomMessage5"
        Me.lciBottomMessage5.Size = New System.Drawing.Size(846, 24)
        Me.lciBottomMessage5.Text = "Bottom Message 5"
        Me.lciBottomMessage5.TextSize = New System.Drawing.Size(414, 13)
        '
        'lcgStatementAging
        '
        Me.lcgStatementAging.ExpandButtonVisible = True
        Me.lcgStatementAging.ExpandOnDoubleClick = True
        Me.lcgStatementAging.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgStatementAging.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciStatementAging, Me.lciStatementAgingMessageOptions})
        Me.lcgStatementAging.Location = New System.Drawing.Point(0, 308)
        Me.lcgStatementAging.Name = "lcgStatementAging"
        Me.lcgStatementAging.Size = New System.Drawing.Size(870, 92)
        Me.lcgStatementAging.Text = "Statement Aging"
        '
        'lciStatementAging
        '
        Me.lciStatementAging.Control = Me.cboStatementAging
        Me.lciStatementAging.Location = New System.Drawing.Point(0, 0)
        Me.lciStatementAging.Name = "lciStatementAging"
        Me.lciStatementAging.Size = New System.Drawing.Size(846, 24)
        Me.lciStatementAging.Text = "Age Statements By "
        Me.lciStatementAging.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciStatementAgingMessageOptions
        '
        Me.lciStatementAgingMessageOptions.Control = Me.cboStatementAgingMessageOption
        Me.lciStatementAgingMessageOptions.Location = New System.Drawing.Point(0, 24)
        Me.lciStatementAgingMessageOptions.Name = "lciStatementAgingMessageOptions"
        Me.lciStatementAgingMessageOptions.Size = New System.Drawing.Size(846, 24)
        Me.lciStatementAgingMessageOptions.Text = "Aging Message Options"
        Me.lciStatementAgingMessageOptions.TextSize = New System.Drawing.Size(414, 13)
        '
        'lcgStatementAgingBrackets
        '
        Me.lcgStatementAgingBrackets.CustomizationFormText = "Statement Aging Brackets"
        Me.lcgStatementAgingBrackets.ExpandButtonVisible = True
        Me.lcgStatementAgingBrackets.ExpandOnDoubleClick = True
        Me.lcgStatementAgingBrackets.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgStatementAgingBrackets.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciStatementBracket1, Me.lciStatementAgingMessage1, Me.lciStatementAgingMessage2, Me.lciStatementAgingMessage3, Me.lciStatementAgingMessage4, Me.lciStatementAgingMessage5, Me.lciStatementBracket2, Me.lciStatementBracket3, Me.lciStatementBracket4, Me.lblStatementBucket5})
        Me.lcgStatementAgingBrackets.Location = New System.Drawing.Point(0, 400)
        Me.lcgStatementAgingBrackets.Name = "lcgStatementAgingBrackets"
        Me.lcgStatementAgingBrackets.Size = New System.Drawing.Size(870, 164)
        Me.lcgStatementAgingBrackets.Text = "Statement Aging Brackets"
        '
        'lciStatementBracket1
        '
        Me.lciStatementBracket1.Control = Me.udStatementBracket1
        Me.lciStatementBracket1.Location = New System.Drawing.Point(0, 0)
        Me.lciStatementBracket1.Name = "lciStatementBracket1"
        Me.lciStatementBracket1.Size = New System.Drawing.Size(214, 24)
        Me.lciStatementBracket1.Text = "Current - "
        Me.lciStatementBracket1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciStatementBracket1.TextSize = New System.Drawing.Size(80, 13)
        Me.lciStatementBracket1.TextToControlDistance = 5
        '
        'lciStatementAgingMessage1
        '
        Me.lciStatementAgingMessage1.Control = Me.txtStatementAgingMessage1
        Me.lciStatementAgingMessage1.Location = New System.Drawing.Point(214, 0)
        Me.lciStatementAgingMessage1.Name = "lciStatementAgingMessage1"
        Me.lciStatementAgingMessage1.Size = New System.Drawing.Size(632, 24)
        Me.lciStatementAgingMessage1.Text = "Aging Message"
        Me.lciStatementAgingMessage1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciStatementAgingMessage1.TextSize = New System.Drawing.Size(72, 13)
        Me.lciStatementAgingMessage1.TextToControlDistance = 5
        '
        'lciStatementAgingMessage2
        '
        Me.lciStatementAgingMessage2.Control = Me.txtStatementAgingMessage2
        Me.lciStatementAgingMessage2.Location = New System.Drawing.Point(214, 24)
        Me.lciStatementAgingMessage2.Name = "lciStatementAgingMessage2"
        Me.lciStatementAgingMessage2.Size = New System.Drawing.Size(632, 24)
        Me.lciStatementAgingMessage2.Text = "Aging Message"
        Me.lciStatementAgingMessage2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciStatementAgingMessage2.TextSize = New System.Drawing.Size(72, 13)
        Me.lciStatementAgingMessage2.TextToControlDistance = 5
        '
        'lciStatementAgingMessage3
        '
        Me.lciStatementAgingMessage3.Control = Me.txtStatementAgingMessage3
        Me.lciStatementAgingMessage3.Location = New System.Drawing.Point(214, 48)
        Me.lciStatementAgingMessage3.Name = "lciStatementAgingMessage3"
        Me.lciStatementAgingMessage3.Size = New System.Drawing.Size(632, 24)
        Me.lciStatementAgingMessage3.Text = "Aging Message"
        Me.lciStatementAgingMessage3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciStatementAgingMessage3.TextSize = New System.Drawing.Size(72, 13)
        Me.lciStatementAgingMessage3.TextToControlDistance = 5
        '
        'lciStatementAgingMessage4
        '
        Me.lciStatementAgingMessage4.Control = Me.txtStatementAgingMessage4
        Me.lciStatementAgingMessage4.Location = New System.Drawing.Point(214, 72)
        Me.lciStatementAgingMessage4.Name = "lciStatementAgingMessage4"
        Me.lciStatementAgingMessage4.Size = New System.Drawing.Size(632, 24)
        Me.lciStatementAgingMessage4.Text = "Aging Message"
        Me.lciStatementAgingMessage4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciStatementAgingMessage4.TextSize = New System.Drawing.Size(72, 13)
        Me.lciStatementAgingMessage4.TextToControlDistance = 5
        '
        'lciStatementAgingMessage5
        '
        Me.lciStatementAgingMessage5.Control = Me.txtStatementAgingMessage5
        Me.lciStatementAgingMessage5.Location = New System.Drawing.Point(214, 96)
        Me.lciStatementAgingMessage5.Name = "lciStatementAgingMessage5"
        Me.lciStatementAgingMessage5.Size = New System.Drawing.Size(632, 24)
        Me.lciStatementAgingMessage5.Text = "Aging Message"
        Me.lciStatementAgingMessage5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciStatementAgingMessage5.TextSize = New System.Drawing.Size(72, 13)
        Me.lciStatementAgingMessage5.TextToControlDistance = 5
        '
        'lciStatementBracket2
        '
        Me.lciStatementBracket2.Control = Me.udStatementBracket2
        Me.lciStatementBracket2.Location = New System.Drawing.Point(0, 24)
        Me.lciStatementBracket2.Name = "lciStatementBracket2"
        Me.lciStatementBracket2.Size = New System.Drawing.Size(214, 24)
        Me.lciStatementBracket2.Text = "Days 31 - "
        Me.lciStatementBracket2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciStatementBracket2.TextSize = New System.Drawing.Size(80, 13)
        Me.lciStatementBracket2.TextToControlDistance = 5
        '
        'lciStatementBracket3
        '
        Me.lciStatementBracket3.Control = Me.udStatementBracket3
        Me.lciStatementBracket3.Location = New System.Drawing.Point(0, 48)
        Me.lciStatementBracket3.Name = "lciStatementBracket3"
        Me.lciStatementBracket3.Size = New System.Drawing.Size(214, 24)
        Me.lciStatementBracket3.Text = "Days 61 - "
        Me.lciStatementBracket3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciStatementBracket3.TextSize = New System.Drawing.Size(80, 13)
        Me.lciStatementBracket3.TextToControlDistance = 5
        '
        'lciStatementBracket4
        '
        Me.lciStatementBracket4.Control = Me.udStatementBracket4
        Me.lciStatementBracket4.Location = New System.Drawing.Point(0, 72)
        Me.lciStatementBracket4.Name = "lciStatementBracket4"
        Me.lciStatementBracket4.Size = New System.Drawing.Size(214, 24)
        Me.lciStatementBracket4.Text = "Days 90 - "
        Me.lciStatementBracket4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciStatementBracket4.TextSize = New System.Drawing.Size(80, 13)
        Me.lciStatementBracket4.TextToControlDistance = 5
        '
        'lblStatementBucket5
        '
        Me.lblStatementBucket5.Location = New System.Drawing.Point(0, 96)
        Me.lblStatementBucket5.Name = "lblStatementBucket5"
        Me.lblStatementBucket5.Size = New System.Drawing.Size(214, 24)
        Me.lblStatementBucket5.Text = "Over 120 Days"
        Me.lblStatementBucket5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lblStatementBucket5.TextSize = New System.Drawing.Size(72, 13)
        '
        'lcgERAOptions
        '
        Me.lcgERAOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciERADefaultEntryDate, Me.lciERAEntryDate, Me.lcgERASecondary, Me.lcgAdvancedERAOptions})
        Me.lcgERAOptions.Location = New System.Drawing.Point(0, 1761)
        Me.lcgERAOptions.Name = "lcgERAOptions"
        Me.lcgERAOptions.Size = New System.Drawing.Size(894, 365)
        Me.lcgERAOptions.Text = "ERA Options"
        '
        'lciERADefaultEntryDate
        '
        Me.lciERADefaultEntryDate.Control = Me.cboERADefaultEntryDate
        Me.lciERADefaultEntryDate.Location = New System.Drawing.Point(0, 0)
        Me.lciERADefaultEntryDate.Name = "lciERADefaultEntryDate"
        Me.lciERADefaultEntryDate.Size = New System.Drawing.Size(678, 24)
        Me.lciERADefaultEntryDate.Text = "Default Entry Date"
        Me.lciERADefaultEntryDate.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciERAEntryDate
        '
        Me.lciERAEntryDate.Control = Me.dtpERAEntryDate
        Me.lciERAEntryDate.Location = New System.Drawing.Point(678, 0)
        Me.lciERAEntryDate.Name = "lciERAEntryDate"
        Me.lciERAEntryDate.Size = New System.Drawing.Size(192, 24)
        Me.lciERAEntryDate.Text = "Entry Date"
        Me.lciERAEntryDate.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciERAEntryDate.TextSize = New System.Drawing.Size(52, 13)
        Me.lciERAEntryDate.TextToControlDistance = 5
        '
        'lcgERASecondary
        '
        Me.lcgERASecondary.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciERASecondaryPrimaryIns, Me.lciERASecondarySecondaryIns, Me.lciERASecondaryNotForwarded, Me.lciERASecondaryBalanceDue, Me.SimpleLabelItem1, Me.lciERASecondaryCategoryCode, Me.lciERACategoryCode})
        Me.lcgERASecondary.Location = New System.Drawing.Point(0, 24)
        Me.lcgERASecondary.Name = "lcgERASecondary"
        Me.lcgERASecondary.Size = New System.Drawing.Size(870, 181)
        Me.lcgERASecondary.Text = "ERA Secondary Handling"
        '
        'lciERASecondaryPrimaryIns
        '
        Me.lciERASecondaryPrimaryIns.Control = Me.ckERASecondaryPrimaryIns
        Me.lciERASecondaryPrimaryIns.Location = New System.Drawing.Point(0, 17)
        Me.lciERASecondaryPrimaryIns.Name = "lciERASecondaryPrimaryIns"
        Me.lciERASecondaryPrimaryIns.Size = New System.Drawing.Size(846, 24)
        Me.lciERASecondaryPrimaryIns.TextVisible = False
        '
        'lciERASecondarySecondaryIns
        '
        Me.lciERASecondarySecondaryIns.Control = Me.ckERASecondarySecondaryIns
        Me.lciERASecondarySecondaryIns.Location = New System.Drawing.Point(0, 41)
        Me.lciERASecondarySecondaryIns.Name = "lciERASecondarySecondaryIns"
        Me.lciERASecondarySecondaryIns.Size = New System.Drawing.Size(846, 24)
        Me.lciERASecondarySecondaryIns.TextVisible = False
        '
        'lciERASecondaryNotForwarded
        '
        Me.lciERASecondaryNotForwarded.Control = Me.ckERASecondaryNotForwarded
        Me.lciERASecondaryNotForwarded.Location = New System.Drawing.Point(0, 65)
        Me.lciERASecondaryNotForwarded.Name = "lciERASecondaryNotForwarded"
        Me.lciERASecondaryNotForwarded.Size = New System.Drawing.Size(846, 24)
        Me.lciERASecondaryNotForwarded.TextVisible = False
        '
        'lciERASecondaryBalanceDue
        '
        Me.lciERASecondaryBalanceDue.Control = Me.ckERASecondaryHasBalance
        Me.lciERASecondaryBalanceDue.Location = New System.Drawing.Point(0, 89)
        Me.lciERASecondaryBalanceDue.Name = "lciERASecondaryBalanceDue"
        Me.lciERASecondaryBalanceDue.Size = New System.Drawing.Size(846, 24)
        Me.lciERASecondaryBalanceDue.TextVisible = False
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(846, 17)
        Me.SimpleLabelItem1.Text = "How should the ERA autoposter determine which claims require secondary submission" &
    "?"
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(414, 13)
        '
        'lciERASecondaryCategoryCode
        '
        Me.lciERASecondaryCategoryCode.Control = Me.cboERASecondaryCatCode
        Me.lciERASecondaryCategoryCode.Location = New System.Drawing.Point(0, 113)
        Me.lciERASecondaryCategoryCode.Name = "lciERASecondaryCategoryCode"
        Me.lciERASecondaryCategoryCode.Size = New System.Drawing.Size(551, 24)
        Me.lciERASecondaryCategoryCode.Text = "Assign Category Code"
        Me.lciERASecondaryCategoryCode.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciERASecondaryCategoryCode.TextSize = New System.Drawing.Size(107, 13)
        Me.lciERASecondaryCategoryCode.TextToControlDistance = 5
        '
        'lciERACategoryCode
        '
        Me.lciERACategoryCode.Control = Me.lupBillingCategoryCode
        Me.lciERACategoryCode.Location = New System.Drawing.Point(551, 113)
        Me.lciERACategoryCode.Name = "lciERACategoryCode"
        Me.lciERACategoryCode.Size = New System.Drawing.Size(295, 24)
        Me.lciERACategoryCode.Text = "Category Code"
        Me.lciERACategoryCode.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciERACategoryCode.TextSize = New System.Drawing.Size(73, 13)
        Me.lciERACategoryCode.TextToControlDistance = 5
        '
        'lcgAdvancedERAOptions
        '
        Me.lcgAdvancedERAOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.lcgAdvancedERAOptions.Location = New System.Drawing.Point(0, 205)
        Me.lcgAdvancedERAOptions.Name = "lcgAdvancedERAOptions"
        Me.lcgAdvancedERAOptions.Size = New System.Drawing.Size(870, 116)
        Me.lcgAdvancedERAOptions.Text = "Advanced ERA Options"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.ckERAIgnoreMathCheck
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(846, 24)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.ckERAUseNegativePayments
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(846, 24)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.ckERAApplyToChargeLines
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(846, 24)
        Me.LayoutControlItem3.TextVisible = False
        '
        'splitNav
        '
        Me.splitNav.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitNav.Location = New System.Drawing.Point(0, 0)
        Me.splitNav.Name = "splitNav"
        '
        'splitNav.Panel1
        '
        Me.splitNav.Panel1.Controls.Add(Me.accSections)
        Me.splitNav.Panel1.Text = "Panel1"
        '
        'splitNav.Panel2
        '
        Me.splitNav.Panel2.Controls.Add(Me.LayoutControlPracticePreferences)
        Me.splitNav.Panel2.Text = "Panel2"
        Me.splitNav.Size = New System.Drawing.Size(1173, 878)
        Me.splitNav.SplitterPosition = 242
        Me.splitNav.TabIndex = 4
        '
        'accSections
        '
        Me.accSections.AllowItemSelection = True
        Me.accSections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.accSections.ExpandElementMode = DevExpress.XtraBars.Navigation.ExpandElementMode.Multiple
        Me.accSections.ExpandGroupOnHeaderClick = False
        Me.accSections.ExpandItemOnHeaderClick = False
        Me.accSections.Location = New System.Drawing.Point(0, 0)
        Me.accSections.Name = "accSections"
        Me.accSections.ShowFilterControl = DevExpress.XtraBars.Navigation.ShowFilterControl.Never
        Me.accSections.ShowGroupExpandButtons = False
        Me.accSections.ShowItemExpandButtons = False
        Me.accSections.Size = New System.Drawing.Size(242, 878)
        Me.accSections.TabIndex = 2
        '
        'frmPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1173, 903)
        Me.Controls.Add(Me.splitNav)
        Me.Controls.Add(Me.tbrTop)
        Me.Name = "frmPreferences"
        Me.Text = "Practice Preferences"
        Me.tbrTop.ResumeLayout(False)
        Me.tbrTop.PerformLayout()
        CType(Me.LayoutControlPracticePreferences, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlPracticePreferences.ResumeLayout(False)
        CType(Me.lupPOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupBillingCategoryCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluXmitStatement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluDefaultStatement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupStatementConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluXmit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluXmit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluXmit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluDefaultSuperbill.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluDefaultProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxEligibilitySpecialties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxAutoChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckShowMedList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckShowPMHx.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupClaimConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupEligConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupRTEligConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInitialReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDailyReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProgessReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAnnualReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDischargeReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboExercisePrintout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDataNoValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckNoHighlight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckShortTermGoals.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckLongTermGoals.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHighestChart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtACBExampleChart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAutoChartSpecs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluDefaultReport1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluDefaultReport2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluDefaultReport3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStatementColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatementMastercard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatementDiscover.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatementAmericanExpress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatementVisa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementCCSecurityMessage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementTopMessage1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementTopMessage2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementTopMessage3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementBottomMessage1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementBottomMessage2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementBottomMessage3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementBottomMessage4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementBottomMessage5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatementPrintAging.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatementPrintSummary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementAgingMessage1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementAgingMessage2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementAgingMessage3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementAgingMessage4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementAgingMessage5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStatementAgingMessageOption.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStatementAging.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udStatementBracket1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udStatementBracket2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udStatementBracket3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udStatementBracket4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboERADefaultEntryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpERAEntryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpERAEntryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckERASecondaryPrimaryIns.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckERASecondarySecondaryIns.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckERASecondaryNotForwarded.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckERASecondaryHasBalance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboERASecondaryCatCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckERAIgnoreMathCheck.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckERAUseNegativePayments.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckERAApplyToChargeLines.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgPreferences, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgPatientChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShowPastMedicalHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShowMedicationList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAutoChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAutoChartBuilder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciHighestChartNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciACBExample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAutoChartSpecs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDefaultEDI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciClaimConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEigConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRTEigConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgReportTemplateDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultInitialExam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultDailyNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultProgressReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultAnnualReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultDischarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultExercise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgVisitNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDataWithNoValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDoNotHighlightHeaders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGoals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShortTermGoals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLongTermGoals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgEligibility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEligibilitySpecialties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgClaimFormats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultReport1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultReport2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultReport3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciXmit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciXmit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciXmit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblElectronic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultStatement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciXmitStatement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultSuperbill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.licPOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgStatementOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciVisa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAmericanExpress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDiscover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMastercard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatementCreditCards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementCCSecurityMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementPrintSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementPrintAging, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatementOptionalSections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgStatementMessages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTopMessage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTopMessage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTopMessage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBottomMessage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBottomMessage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBottomMessage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBottomMessage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBottomMessage5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgStatementAging, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementAging, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementAgingMessageOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgStatementAgingBrackets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementBracket1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementAgingMessage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementAgingMessage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementAgingMessage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementAgingMessage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementAgingMessage5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementBracket2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementBracket3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatementBracket4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatementBucket5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgERAOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciERADefaultEntryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciERAEntryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgERASecondary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciERASecondaryPrimaryIns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciERASecondarySecondaryIns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciERASecondaryNotForwarded, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciERASecondaryBalanceDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciERASecondaryCategoryCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciERACategoryCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAdvancedERAOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.splitNav.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNav.Panel1.ResumeLayout(False)
        CType(Me.splitNav.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNav.Panel2.ResumeLayout(False)
        CType(Me.splitNav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNav.ResumeLayout(False)
        CType(Me.accSections, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
