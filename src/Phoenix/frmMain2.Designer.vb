Partial Class frmMain2
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain2))
        Me.ribbonMain = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.popMenuPhoenix = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdDBOptions = New DevExpress.XtraBars.BarButtonItem()
        Me.BarHeaderItem3 = New DevExpress.XtraBars.BarHeaderItem()
        Me.cmdOpenPractice = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdClosePractice = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdNewPractice = New DevExpress.XtraBars.BarButtonItem()
        Me.BarHeaderItem2 = New DevExpress.XtraBars.BarHeaderItem()
        Me.cmdLogInUser = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdLogOutUser = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuSettings = New DevExpress.XtraBars.BarSubItem()
        Me.mnuPracticeInfo = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuPreferences = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuUsers = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuUserSecurityTemplates = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuUserPreferences = New DevExpress.XtraBars.BarStaticItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarLinkContainerItem1 = New DevExpress.XtraBars.BarLinkContainerItem()
        Me.cmdMergePatients = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdArchivePatients = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdWarningCodes = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdDefaultPatient = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTabs = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdEligibilityResults = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuInsurance = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuProviders = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPicklists = New DevExpress.XtraBars.BarSubItem()
        Me.mnuFA = New DevExpress.XtraBars.BarSubItem()
        Me.mnuFuncGoals = New DevExpress.XtraBars.BarSubItem()
        Me.mnuFI = New DevExpress.XtraBars.BarSubItem()
        Me.mnuImpairment = New DevExpress.XtraBars.BarSubItem()
        Me.mnuImpairmentLevel = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem()
        Me.mnuFLR = New DevExpress.XtraBars.BarSubItem()
        Me.mnuFLSR = New DevExpress.XtraBars.BarSubItem()
        Me.mnuPQRS = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem()
        Me.mnuOAItems = New DevExpress.XtraBars.BarSubItem()
        Me.mnuOAHeaders = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem9 = New DevExpress.XtraBars.BarSubItem()
        Me.mnuFunctionalGoals = New DevExpress.XtraBars.BarSubItem()
        Me.mnuGoalStatus = New DevExpress.XtraBars.BarSubItem()
        Me.mnuObjectives = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem10 = New DevExpress.XtraBars.BarSubItem()
        Me.mnuPlans = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTimeframe = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem11 = New DevExpress.XtraBars.BarSubItem()
        Me.mnuAutoComplete = New DevExpress.XtraBars.BarSubItem()
        Me.mnuQuicklists = New DevExpress.XtraBars.BarSubItem()
        Me.mnuClickText = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem12 = New DevExpress.XtraBars.BarSubItem()
        Me.mnuAreas = New DevExpress.XtraBars.BarSubItem()
        Me.mnuExercises = New DevExpress.XtraBars.BarSubItem()
        Me.mnuExerciseProtocols = New DevExpress.XtraBars.BarSubItem()
        Me.mnuGrade = New DevExpress.XtraBars.BarSubItem()
        Me.mnuMovement = New DevExpress.XtraBars.BarSubItem()
        Me.mnuResponse = New DevExpress.XtraBars.BarSubItem()
        Me.mnuTime = New DevExpress.XtraBars.BarSubItem()
        Me.mnuUnits = New DevExpress.XtraBars.BarSubItem()
        Me.mnuPKOther = New DevExpress.XtraBars.BarSubItem()
        Me.mnuDischarge = New DevExpress.XtraBars.BarSubItem()
        Me.mnuSatisfaction = New DevExpress.XtraBars.BarSubItem()
        Me.mnuReferringProviders = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdSchedule = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuUI = New DevExpress.XtraBars.BarSubItem()
        Me.mnuDatabase = New DevExpress.XtraBars.BarStaticItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuOffice2019 = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuTools = New DevExpress.XtraBars.BarSubItem()
        Me.mnuImport = New DevExpress.XtraBars.BarSubItem()
        Me.mnuImportPatients = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuImportAppointments = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuImportTemplates = New DevExpress.XtraBars.BarStaticItem()
        Me.cmdImportNPIDB = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem()
        Me.mnuPractice = New DevExpress.XtraBars.BarSubItem()
        Me.mnuOpenPractice58 = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuClosePractice58 = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuNewPractice58 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem7 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem8 = New DevExpress.XtraBars.BarSubItem()
        Me.mnuExport = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuBackups = New DevExpress.XtraBars.BarSubItem()
        Me.cmdBackup = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuBackupLogs = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuBackupJobs = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuRestoreWizard = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuVisitNotes = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuPrintNotes = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuTemplates = New DevExpress.XtraBars.BarSubItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuEncounterGrids = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuTemplateTables = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuTemplateDocs = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuReportTables = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuReportLayouts = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuDxCodes = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem9 = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuClaims = New DevExpress.XtraBars.BarSubItem()
        Me.cmdPatients = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAcctTypes = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAbount = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdSurgicalProcedures = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdWorkStatus = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrintChart = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdCheckEligibility = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuDesign = New DevExpress.XtraBars.BarSubItem()
        Me.mnuHdrSkin = New DevExpress.XtraBars.BarHeaderItem()
        Me.mnuSkin = New DevExpress.XtraBars.SkinBarSubItem()
        Me.mnuThemeColors = New DevExpress.XtraBars.SkinPaletteDropDownButtonItem()
        Me.lblHdrMenuStyle = New DevExpress.XtraBars.BarHeaderItem()
        Me.mnuUIDefault = New DevExpress.XtraBars.BarCheckItem()
        Me.mnuUIUniversal = New DevExpress.XtraBars.BarCheckItem()
        Me.mnuUIOffice2007 = New DevExpress.XtraBars.BarCheckItem()
        Me.mnuUIOffice2010 = New DevExpress.XtraBars.BarCheckItem()
        Me.mnuUIOffice2013 = New DevExpress.XtraBars.BarCheckItem()
        Me.mnuUIOffice2019 = New DevExpress.XtraBars.BarCheckItem()
        Me.mnuUIMacOffice = New DevExpress.XtraBars.BarCheckItem()
        Me.lblHdrTabbedWindows = New DevExpress.XtraBars.BarHeaderItem()
        Me.ckTabs = New DevExpress.XtraBars.BarCheckItem()
        Me.lblHeaderResetUser = New DevExpress.XtraBars.BarHeaderItem()
        Me.cmdClearUIPreferences = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdSkinPalette = New DevExpress.XtraBars.SkinPaletteDropDownButtonItem()
        Me.SkinPaletteRibbonGalleryBarItem1 = New DevExpress.XtraBars.SkinPaletteRibbonGalleryBarItem()
        Me.cboSkin = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.mnuWindows = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.cboInterface = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.cboTabs = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarHeaderItem1 = New DevExpress.XtraBars.BarHeaderItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem2 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem3 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem4 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem5 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem6 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem7 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem8 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem9 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem10 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem11 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem12 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem13 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem14 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem15 = New DevExpress.XtraBars.BarCheckItem()
        Me.BarCheckItem16 = New DevExpress.XtraBars.BarCheckItem()
        Me.mnuInterfaceStyle = New DevExpress.XtraBars.BarSubItem()
        Me.mnuExample = New DevExpress.XtraBars.BarSubItem()
        Me.ckWindows = New DevExpress.XtraBars.BarCheckItem()
        Me.edtCBOMenuStyle = New DevExpress.XtraBars.BarEditItem()
        Me.cboMenuStyle = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuTheme = New DevExpress.XtraBars.SkinBarSubItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAddresses = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuOutsideProviders = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuFacilities = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuAttorneys = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuEmployers = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuOtherAddresses = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuDatabaseOptions = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuOpenPractice = New DevExpress.XtraBars.BarSubItem()
        Me.mnuClosePractice = New DevExpress.XtraBars.BarSubItem()
        Me.mnuNewPractice = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem13 = New DevExpress.XtraBars.BarSubItem()
        Me.cmdPicklists = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem14 = New DevExpress.XtraBars.BarSubItem()
        Me.cmdPreferences = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdUserPreferences = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdUsers = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdSecurityTemplates = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdCustomFields = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdRemoteAssistance = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdResources = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAppointmentTypes = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdApptStatusCodes = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTodaysAppointments = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdVForm = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdEDIConnections = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdGuarantors = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTestChart = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPatientNotes = New DevExpress.XtraBars.BarButtonItem()
        Me.mnuImportExportReport = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdExportReport = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdImportReport = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdLocations = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdFeeScedules = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTaskManager = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdQuotes = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdFileMaker = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPractice = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPatientCategories = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPatientWarningCodes = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTableMaker = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTransmit = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdSheets = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdAutoPost = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdERAReasonCodes = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdTransactionCodes = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdChargesAndPayments = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdReportDesigner = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdPrintReports = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdRegistrationInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdCheckForUpdates = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdVertical = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdHorizontal = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdCascade = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdChangePassword = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdSecurityCenter = New DevExpress.XtraBars.BarButtonItem()
        Me.ribSchedule = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgAppointment = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgApptCodes = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ribPatients = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ribPatientDemographics = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgEligibilityResults = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgPatientNotes = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgPatientTools = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgPatientChartCodes = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ribClinical = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgNotes = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgTemplates = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgClinicalPrint = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgClinicalPicklists = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ribBilling = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgChargeEntry = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgTasks = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgPayments = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgBillingCodesTables = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgImportantAddresses = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgAddresses = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgPractice = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ribReports = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgCoreReports = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgFavoriteReports = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgAllReports = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgCustomReports = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgFileMaker = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgSpreadSheetReports = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ribAdmin = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgUsers = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgCustomFields = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgBackups = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgImportExport = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgQuotes = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgInteroperability = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ribSiteAdmin = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgSecurityCenter = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ribWindow = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgTile = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.ribHelp = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup14 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup15 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgRemoteAssistance = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.mdiTabManager = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.tmrGo = New System.Windows.Forms.Timer(Me.components)
        Me.StatusCurrent = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUserName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCurrentUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblWindowsUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCurrentTherapist = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCurrentTherapistQCode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCurrentAction = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdInterop = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuFTPShowStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFTPShowLargeStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblCurrentActivity = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tmrMoveReminder = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRemoveReminder = New System.Windows.Forms.Timer(Me.components)
        Me.tmrOpenPMDB = New System.Windows.Forms.Timer(Me.components)
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.flyPanelInterop = New DevExpress.Utils.FlyoutPanel()
        Me.flyControlInterop = New DevExpress.Utils.FlyoutPanelControl()
        Me.splitFTPManualMode = New DevExpress.XtraEditors.SplitContainerControl()
        Me.splitFTPSettings = New DevExpress.XtraEditors.SplitContainerControl()
        Me.lstStatus = New System.Windows.Forms.ListBox()
        Me.layoutControlFTPServerSettings = New DevExpress.XtraLayout.LayoutControl()
        Me.txtFTPAddress = New DevExpress.XtraEditors.TextEdit()
        Me.txtFTPPort = New DevExpress.XtraEditors.TextEdit()
        Me.txtFTPUser = New DevExpress.XtraEditors.TextEdit()
        Me.txtFTPPassword = New DevExpress.XtraEditors.TextEdit()
        Me.cboFTPKeyExchange = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboFTPType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtFTPKeyFile = New DevExpress.XtraEditors.ButtonEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciFTPAddress = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPPort = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPUser = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPPassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPKeyExchange = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFTPKeyFile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.toolStripManualMode = New System.Windows.Forms.ToolStrip()
        Me.lblServer = New System.Windows.Forms.ToolStripLabel()
        Me.cboServer = New System.Windows.Forms.ToolStripComboBox()
        Me.cmdFTPMenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuFTPShowSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFTPShowFileTransfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdConnect = New System.Windows.Forms.ToolStripButton()
        Me.lsvRemoteFiles = New System.Windows.Forms.ListView()
        Me.colFileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPermissions = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdDeleteFile = New System.Windows.Forms.Button()
        Me.lsvLocalFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtRemoteDir = New System.Windows.Forms.TextBox()
        Me.lblLocalFiles = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLocalDir = New System.Windows.Forms.TextBox()
        Me.cmdUpload = New System.Windows.Forms.Button()
        Me.cmdLookupLocalDir = New System.Windows.Forms.Button()
        Me.cmdDownload = New System.Windows.Forms.Button()
        Me.imgFiles = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ribbonMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popMenuPhoenix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMenuStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mdiTabManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusCurrent.SuspendLayout()
        CType(Me.flyPanelInterop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flyPanelInterop.SuspendLayout()
        CType(Me.flyControlInterop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flyControlInterop.SuspendLayout()
        CType(Me.splitFTPManualMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitFTPManualMode.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitFTPManualMode.Panel1.SuspendLayout()
        CType(Me.splitFTPManualMode.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitFTPManualMode.Panel2.SuspendLayout()
        Me.splitFTPManualMode.SuspendLayout()
        CType(Me.splitFTPSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitFTPSettings.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitFTPSettings.Panel1.SuspendLayout()
        CType(Me.splitFTPSettings.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitFTPSettings.Panel2.SuspendLayout()
        Me.splitFTPSettings.SuspendLayout()
        CType(Me.layoutControlFTPServerSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutControlFTPServerSettings.SuspendLayout()
        CType(Me.txtFTPAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFTPKeyExchange.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFTPType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFTPKeyFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPKeyExchange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFTPKeyFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolStripManualMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'ribbonMain
        '
        Me.ribbonMain.ApplicationButtonAccessibleName = "Phoenix"
        Me.ribbonMain.ApplicationButtonDropDownControl = Me.popMenuPhoenix
        Me.ribbonMain.ApplicationButtonText = "Phoenix"
        '
        '
        '
        Me.ribbonMain.ExpandCollapseItem.Id = 0
        Me.ribbonMain.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ribbonMain.ExpandCollapseItem, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.mnuSettings, Me.BarSubItem2, Me.BarLinkContainerItem1, Me.cmdMergePatients, Me.cmdArchivePatients, Me.cmdWarningCodes, Me.cmdDefaultPatient, Me.BarButtonItem9, Me.BarButtonItem10, Me.cmdTabs, Me.cmdEligibilityResults, Me.mnuInsurance, Me.mnuProviders, Me.mnuPicklists, Me.mnuReferringProviders, Me.cmdSchedule, Me.mnuUI, Me.mnuPracticeInfo, Me.mnuDatabase, Me.BarSubItem1, Me.BarButtonItem12, Me.mnuPreferences, Me.mnuUsers, Me.mnuUserSecurityTemplates, Me.mnuUserPreferences, Me.mnuOffice2019, Me.mnuTools, Me.mnuImport, Me.BarSubItem4, Me.mnuPractice, Me.BarSubItem6, Me.BarSubItem7, Me.BarSubItem8, Me.mnuImportPatients, Me.mnuImportAppointments, Me.mnuImportTemplates, Me.mnuExport, Me.mnuOpenPractice58, Me.mnuClosePractice58, Me.mnuNewPractice58, Me.mnuBackups, Me.mnuBackupLogs, Me.mnuBackupJobs, Me.mnuRestoreWizard, Me.mnuVisitNotes, Me.mnuPrintNotes, Me.mnuTemplates, Me.BarStaticItem1, Me.mnuEncounterGrids, Me.mnuTemplateTables, Me.mnuTemplateDocs, Me.mnuReportTables, Me.BarStaticItem6, Me.mnuReportLayouts, Me.mnuDxCodes, Me.BarStaticItem9, Me.mnuClaims, Me.cmdPatients, Me.cmdAcctTypes, Me.cmdAbout, Me.cmdHelp, Me.cmdAbount, Me.mnuAbout, Me.cmdBackup, Me.mnuFA, Me.mnuFuncGoals, Me.mnuFI, Me.mnuImpairment, Me.mnuImpairmentLevel, Me.BarSubItem3, Me.mnuFLR, Me.mnuFLSR, Me.mnuPQRS, Me.BarSubItem5, Me.BarSubItem9, Me.BarSubItem10, Me.BarSubItem11, Me.BarSubItem12, Me.mnuUnits, Me.mnuPKOther, Me.mnuDischarge, Me.mnuSatisfaction, Me.mnuOAItems, Me.mnuOAHeaders, Me.mnuFunctionalGoals, Me.mnuGoalStatus, Me.mnuObjectives, Me.mnuPlans, Me.mnuTimeframe, Me.mnuAutoComplete, Me.mnuQuicklists, Me.mnuClickText, Me.mnuAreas, Me.mnuExercises, Me.mnuExerciseProtocols, Me.mnuGrade, Me.mnuMovement, Me.mnuResponse, Me.mnuTime, Me.cmdSurgicalProcedures, Me.cmdWorkStatus, Me.cmdPrintChart, Me.cmdCheckEligibility, Me.mnuDesign, Me.cmdSkinPalette, Me.SkinPaletteRibbonGalleryBarItem1, Me.cboSkin, Me.mnuWindows, Me.BarStaticItem2, Me.cboInterface, Me.cboTabs, Me.BarHeaderItem1, Me.BarButtonItem1, Me.mnuHdrSkin, Me.BarStaticItem3, Me.BarCheckItem1, Me.BarCheckItem2, Me.BarCheckItem3, Me.BarCheckItem4, Me.BarCheckItem5, Me.BarCheckItem6, Me.BarCheckItem7, Me.BarCheckItem8, Me.BarCheckItem9, Me.BarCheckItem10, Me.lblHdrMenuStyle, Me.BarCheckItem11, Me.BarCheckItem12, Me.BarCheckItem13, Me.BarCheckItem14, Me.lblHdrTabbedWindows, Me.BarCheckItem15, Me.BarCheckItem16, Me.mnuThemeColors, Me.mnuInterfaceStyle, Me.mnuExample, Me.ckTabs, Me.ckWindows, Me.edtCBOMenuStyle, Me.BarStaticItem4, Me.mnuUIDefault, Me.mnuUIOffice2007, Me.mnuUIOffice2010, Me.mnuUIMacOffice, Me.mnuUIUniversal, Me.mnuUIOffice2019, Me.mnuTheme, Me.mnuUIOffice2013, Me.mnuSkin, Me.BarButtonItem5, Me.cmdAddresses, Me.mnuOutsideProviders, Me.mnuFacilities, Me.mnuAttorneys, Me.mnuEmployers, Me.mnuOtherAddresses, Me.mnuDatabaseOptions, Me.BarButtonItem6, Me.mnuOpenPractice, Me.mnuClosePractice, Me.mnuNewPractice, Me.BarSubItem13, Me.cmdPicklists, Me.BarSubItem14, Me.cmdImportNPIDB, Me.cmdDBOptions, Me.cmdOpenPractice, Me.cmdClosePractice, Me.cmdPreferences, Me.cmdUserPreferences, Me.cmdUsers, Me.cmdSecurityTemplates, Me.cmdCustomFields, Me.cmdNewPractice, Me.BarButtonItem11, Me.cmdRemoteAssistance, Me.cmdResources, Me.cmdAppointmentTypes, Me.cmdApptStatusCodes, Me.cmdTodaysAppointments, Me.cmdVForm, Me.cmdEDIConnections, Me.cmdGuarantors, Me.cmdTestChart, Me.cmdPatientNotes, Me.mnuImportExportReport, Me.BarButtonItem7, Me.BarButtonItem8, Me.cmdExportReport, Me.cmdImportReport, Me.cmdLocations, Me.cmdFeeScedules, Me.cmdTaskManager, Me.cmdQuotes, Me.BarButtonItem13, Me.cmdFileMaker, Me.cmdPractice, Me.BarButtonItem14, Me.cmdPatientCategories, Me.cmdPatientWarningCodes, Me.cmdTableMaker, Me.cmdTransmit, Me.cmdSheets, Me.cmdAutoPost, Me.cmdERAReasonCodes, Me.cmdTransactionCodes, Me.cmdChargesAndPayments, Me.cmdReportDesigner, Me.cmdPrintReports, Me.cmdRegistrationInfo, Me.cmdCheckForUpdates, Me.lblHeaderResetUser, Me.cmdClearUIPreferences, Me.cmdVertical, Me.cmdHorizontal, Me.cmdCascade, Me.cmdChangePassword, Me.cmdSecurityCenter, Me.cmdLogOutUser, Me.cmdLogInUser, Me.BarHeaderItem2, Me.BarHeaderItem3})
        Me.ribbonMain.Location = New System.Drawing.Point(0, 0)
        Me.ribbonMain.MaxItemId = 255
        Me.ribbonMain.Name = "ribbonMain"
        '
        '
        '
        Me.ribbonMain.PageHeaderItemLinks.Add(Me.mnuDesign)
        Me.ribbonMain.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.ribSchedule, Me.ribPatients, Me.ribClinical, Me.ribBilling, Me.ribReports, Me.ribAdmin, Me.ribSiteAdmin, Me.ribWindow, Me.ribHelp})
        Me.ribbonMain.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemComboBox2, Me.RepositoryItemComboBox3, Me.cboMenuStyle})
        Me.ribbonMain.Size = New System.Drawing.Size(1521, 148)
        '
        'popMenuPhoenix
        '
        Me.popMenuPhoenix.ItemLinks.Add(Me.cmdDBOptions)
        Me.popMenuPhoenix.ItemLinks.Add(Me.BarHeaderItem3)
        Me.popMenuPhoenix.ItemLinks.Add(Me.cmdOpenPractice)
        Me.popMenuPhoenix.ItemLinks.Add(Me.cmdClosePractice)
        Me.popMenuPhoenix.ItemLinks.Add(Me.cmdNewPractice)
        Me.popMenuPhoenix.ItemLinks.Add(Me.BarHeaderItem2)
        Me.popMenuPhoenix.ItemLinks.Add(Me.cmdLogInUser)
        Me.popMenuPhoenix.ItemLinks.Add(Me.cmdLogOutUser)
        Me.popMenuPhoenix.Name = "popMenuPhoenix"
        Me.popMenuPhoenix.Ribbon = Me.ribbonMain
        '
        'cmdDBOptions
        '
        Me.cmdDBOptions.Caption = "Database Options"
        Me.cmdDBOptions.Id = 185
        Me.cmdDBOptions.Name = "cmdDBOptions"
        '
        'BarHeaderItem3
        '
        Me.BarHeaderItem3.Caption = "Practices"
        Me.BarHeaderItem3.Id = 253
        Me.BarHeaderItem3.Name = "BarHeaderItem3"
        '
        'cmdOpenPractice
        '
        Me.cmdOpenPractice.Caption = "Open Practice"
        Me.cmdOpenPractice.Id = 186
        Me.cmdOpenPractice.Name = "cmdOpenPractice"
        '
        'cmdClosePractice
        '
        Me.cmdClosePractice.Caption = "Close Practice"
        Me.cmdClosePractice.Enabled = False
        Me.cmdClosePractice.Id = 187
        Me.cmdClosePractice.Name = "cmdClosePractice"
        '
        'cmdNewPractice
        '
        Me.cmdNewPractice.Caption = "New Practice"
        Me.cmdNewPractice.Id = 193
        Me.cmdNewPractice.Name = "cmdNewPractice"
        '
        'BarHeaderItem2
        '
        Me.BarHeaderItem2.Caption = "Users"
        Me.BarHeaderItem2.Id = 252
        Me.BarHeaderItem2.Name = "BarHeaderItem2"
        '
        'cmdLogInUser
        '
        Me.cmdLogInUser.Caption = "Log In"
        Me.cmdLogInUser.Id = 251
        Me.cmdLogInUser.Name = "cmdLogInUser"
        '
        'cmdLogOutUser
        '
        Me.cmdLogOutUser.Caption = "Log Out"
        Me.cmdLogOutUser.Id = 250
        Me.cmdLogOutUser.Name = "cmdLogOutUser"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Diagnosis Codes"
        Me.BarButtonItem2.Id = 3
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Procedure Codes"
        Me.BarButtonItem3.Id = 4
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Ledger Entry"
        Me.BarButtonItem4.Id = 5
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'mnuSettings
        '
        Me.mnuSettings.Id = 6
        Me.mnuSettings.ImageOptions.Image = CType(resources.GetObject("mnuSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuSettings.ImageOptions.LargeImage = CType(resources.GetObject("mnuSettings.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.mnuSettings.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPracticeInfo), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPreferences), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUsers), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUserSecurityTemplates), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUserPreferences)})
        Me.mnuSettings.Name = "mnuSettings"
        '
        'mnuPracticeInfo
        '
        Me.mnuPracticeInfo.Caption = "Practice Information"
        Me.mnuPracticeInfo.Id = 31
        Me.mnuPracticeInfo.Name = "mnuPracticeInfo"
        '
        'mnuPreferences
        '
        Me.mnuPreferences.Caption = "Preferences"
        Me.mnuPreferences.Id = 35
        Me.mnuPreferences.Name = "mnuPreferences"
        '
        'mnuUsers
        '
        Me.mnuUsers.Caption = "Users"
        Me.mnuUsers.Id = 36
        Me.mnuUsers.Name = "mnuUsers"
        '
        'mnuUserSecurityTemplates
        '
        Me.mnuUserSecurityTemplates.Caption = "User Security Templates"
        Me.mnuUserSecurityTemplates.Id = 37
        Me.mnuUserSecurityTemplates.Name = "mnuUserSecurityTemplates"
        '
        'mnuUserPreferences
        '
        Me.mnuUserPreferences.Caption = "User Preferences"
        Me.mnuUserPreferences.Id = 38
        Me.mnuUserPreferences.Name = "mnuUserPreferences"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "BarSubItem2"
        Me.BarSubItem2.Id = 7
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarLinkContainerItem1
        '
        Me.BarLinkContainerItem1.Caption = "2013"
        Me.BarLinkContainerItem1.Id = 9
        Me.BarLinkContainerItem1.Name = "BarLinkContainerItem1"
        '
        'cmdMergePatients
        '
        Me.cmdMergePatients.Caption = "Merge Patients"
        Me.cmdMergePatients.Id = 16
        Me.cmdMergePatients.Name = "cmdMergePatients"
        '
        'cmdArchivePatients
        '
        Me.cmdArchivePatients.Caption = "Archive Patients"
        Me.cmdArchivePatients.Id = 17
        Me.cmdArchivePatients.Name = "cmdArchivePatients"
        '
        'cmdWarningCodes
        '
        Me.cmdWarningCodes.Caption = "Warning Codes"
        Me.cmdWarningCodes.Id = 18
        Me.cmdWarningCodes.Name = "cmdWarningCodes"
        '
        'cmdDefaultPatient
        '
        Me.cmdDefaultPatient.Caption = "Default Patient"
        Me.cmdDefaultPatient.Id = 19
        Me.cmdDefaultPatient.Name = "cmdDefaultPatient"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "BarButtonItem9"
        Me.BarButtonItem9.Id = 20
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "BarButtonItem10"
        Me.BarButtonItem10.Id = 21
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'cmdTabs
        '
        Me.cmdTabs.Caption = "Float"
        Me.cmdTabs.Id = 22
        Me.cmdTabs.Name = "cmdTabs"
        '
        'cmdEligibilityResults
        '
        Me.cmdEligibilityResults.Caption = "View Past Results"
        Me.cmdEligibilityResults.Id = 23
        Me.cmdEligibilityResults.Name = "cmdEligibilityResults"
        Me.cmdEligibilityResults.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'mnuInsurance
        '
        Me.mnuInsurance.Caption = "Insurance"
        Me.mnuInsurance.Id = 24
        Me.mnuInsurance.Name = "mnuInsurance"
        Me.mnuInsurance.Tag = "frmInsurance"
        '
        'mnuProviders
        '
        Me.mnuProviders.Caption = "Providers"
        Me.mnuProviders.Id = 25
        Me.mnuProviders.Name = "mnuProviders"
        Me.mnuProviders.Tag = "frmProvider"
        '
        'mnuPicklists
        '
        Me.mnuPicklists.Caption = "Clinical Picklists"
        Me.mnuPicklists.Id = 26
        Me.mnuPicklists.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFA), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUnits), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPKOther), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDischarge), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSatisfaction)})
        Me.mnuPicklists.Name = "mnuPicklists"
        '
        'mnuFA
        '
        Me.mnuFA.Caption = "Functional Activity"
        Me.mnuFA.Id = 80
        Me.mnuFA.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFuncGoals), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFI), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuImpairment), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuImpairmentLevel)})
        Me.mnuFA.Name = "mnuFA"
        '
        'mnuFuncGoals
        '
        Me.mnuFuncGoals.Caption = "Functional Goals"
        Me.mnuFuncGoals.Id = 81
        Me.mnuFuncGoals.Name = "mnuFuncGoals"
        '
        'mnuFI
        '
        Me.mnuFI.Caption = "Functional Indices"
        Me.mnuFI.Id = 82
        Me.mnuFI.Name = "mnuFI"
        '
        'mnuImpairment
        '
        Me.mnuImpairment.Caption = "Impairment"
        Me.mnuImpairment.Id = 83
        Me.mnuImpairment.Name = "mnuImpairment"
        '
        'mnuImpairmentLevel
        '
        Me.mnuImpairmentLevel.Caption = "Impairment Level"
        Me.mnuImpairmentLevel.Id = 84
        Me.mnuImpairmentLevel.Name = "mnuImpairmentLevel"
        '
        'BarSubItem3
        '
        Me.BarSubItem3.Caption = "MIPS"
        Me.BarSubItem3.Id = 85
        Me.BarSubItem3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFLR), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFLSR), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPQRS)})
        Me.BarSubItem3.Name = "BarSubItem3"
        '
        'mnuFLR
        '
        Me.mnuFLR.Caption = "Functional Limitation Reporting"
        Me.mnuFLR.Id = 86
        Me.mnuFLR.Name = "mnuFLR"
        '
        'mnuFLSR
        '
        Me.mnuFLSR.Caption = "Functional Limitation Status Reasons"
        Me.mnuFLSR.Id = 87
        Me.mnuFLSR.Name = "mnuFLSR"
        '
        'mnuPQRS
        '
        Me.mnuPQRS.Caption = "PQRS"
        Me.mnuPQRS.Id = 88
        Me.mnuPQRS.Name = "mnuPQRS"
        '
        'BarSubItem5
        '
        Me.BarSubItem5.Caption = "Objective Assessment"
        Me.BarSubItem5.Id = 89
        Me.BarSubItem5.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuOAItems), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuOAHeaders)})
        Me.BarSubItem5.Name = "BarSubItem5"
        '
        'mnuOAItems
        '
        Me.mnuOAItems.Caption = "Objective Assessment Items"
        Me.mnuOAItems.Id = 98
        Me.mnuOAItems.Name = "mnuOAItems"
        '
        'mnuOAHeaders
        '
        Me.mnuOAHeaders.Caption = "Objective Headers"
        Me.mnuOAHeaders.Id = 99
        Me.mnuOAHeaders.Name = "mnuOAHeaders"
        '
        'BarSubItem9
        '
        Me.BarSubItem9.Caption = "Goals"
        Me.BarSubItem9.Id = 90
        Me.BarSubItem9.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFunctionalGoals), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuGoalStatus), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuObjectives)})
        Me.BarSubItem9.Name = "BarSubItem9"
        '
        'mnuFunctionalGoals
        '
        Me.mnuFunctionalGoals.Caption = "Functional Goals"
        Me.mnuFunctionalGoals.Id = 100
        Me.mnuFunctionalGoals.Name = "mnuFunctionalGoals"
        '
        'mnuGoalStatus
        '
        Me.mnuGoalStatus.Caption = "Goal Status"
        Me.mnuGoalStatus.Id = 101
        Me.mnuGoalStatus.Name = "mnuGoalStatus"
        '
        'mnuObjectives
        '
        Me.mnuObjectives.Caption = "Objectives"
        Me.mnuObjectives.Id = 102
        Me.mnuObjectives.Name = "mnuObjectives"
        '
        'BarSubItem10
        '
        Me.BarSubItem10.Caption = "Plan"
        Me.BarSubItem10.Id = 91
        Me.BarSubItem10.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuPlans), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTimeframe)})
        Me.BarSubItem10.Name = "BarSubItem10"
        '
        'mnuPlans
        '
        Me.mnuPlans.Caption = "Plans"
        Me.mnuPlans.Id = 103
        Me.mnuPlans.Name = "mnuPlans"
        '
        'mnuTimeframe
        '
        Me.mnuTimeframe.Caption = "Timeframe"
        Me.mnuTimeframe.Id = 104
        Me.mnuTimeframe.Name = "mnuTimeframe"
        '
        'BarSubItem11
        '
        Me.BarSubItem11.Caption = "Narrative"
        Me.BarSubItem11.Id = 92
        Me.BarSubItem11.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAutoComplete), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuQuicklists), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuClickText)})
        Me.BarSubItem11.Name = "BarSubItem11"
        '
        'mnuAutoComplete
        '
        Me.mnuAutoComplete.Caption = "Auto Complete"
        Me.mnuAutoComplete.Id = 105
        Me.mnuAutoComplete.Name = "mnuAutoComplete"
        '
        'mnuQuicklists
        '
        Me.mnuQuicklists.Caption = "Quicklists"
        Me.mnuQuicklists.Id = 106
        Me.mnuQuicklists.Name = "mnuQuicklists"
        '
        'mnuClickText
        '
        Me.mnuClickText.Caption = "Click Text"
        Me.mnuClickText.Id = 107
        Me.mnuClickText.Name = "mnuClickText"
        '
        'BarSubItem12
        '
        Me.BarSubItem12.Caption = "Today's Treatment"
        Me.BarSubItem12.Id = 93
        Me.BarSubItem12.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAreas), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuExercises), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuExerciseProtocols), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuGrade), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuMovement), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuResponse), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTime)})
        Me.BarSubItem12.Name = "BarSubItem12"
        '
        'mnuAreas
        '
        Me.mnuAreas.Caption = "Areas and Regions"
        Me.mnuAreas.Id = 108
        Me.mnuAreas.Name = "mnuAreas"
        '
        'mnuExercises
        '
        Me.mnuExercises.Caption = "Exercises"
        Me.mnuExercises.Id = 109
        Me.mnuExercises.Name = "mnuExercises"
        '
        'mnuExerciseProtocols
        '
        Me.mnuExerciseProtocols.Caption = "Exercise Protocols"
        Me.mnuExerciseProtocols.Id = 110
        Me.mnuExerciseProtocols.Name = "mnuExerciseProtocols"
        '
        'mnuGrade
        '
        Me.mnuGrade.Caption = "Grade"
        Me.mnuGrade.Id = 111
        Me.mnuGrade.Name = "mnuGrade"
        '
        'mnuMovement
        '
        Me.mnuMovement.Caption = "Movement and Mobilization"
        Me.mnuMovement.Id = 112
        Me.mnuMovement.Name = "mnuMovement"
        '
        'mnuResponse
        '
        Me.mnuResponse.Caption = "Response"
        Me.mnuResponse.Id = 113
        Me.mnuResponse.Name = "mnuResponse"
        '
        'mnuTime
        '
        Me.mnuTime.Caption = "Time"
        Me.mnuTime.Id = 114
        Me.mnuTime.Name = "mnuTime"
        '
        'mnuUnits
        '
        Me.mnuUnits.Caption = "Quick Pick Units"
        Me.mnuUnits.Id = 94
        Me.mnuUnits.Name = "mnuUnits"
        '
        'mnuPKOther
        '
        Me.mnuPKOther.Caption = "Quick Pick Other"
        Me.mnuPKOther.Id = 95
        Me.mnuPKOther.Name = "mnuPKOther"
        '
        'mnuDischarge
        '
        Me.mnuDischarge.Caption = "Discharge Reasons"
        Me.mnuDischarge.Id = 96
        Me.mnuDischarge.Name = "mnuDischarge"
        '
        'mnuSatisfaction
        '
        Me.mnuSatisfaction.Caption = "Satisfaction"
        Me.mnuSatisfaction.Id = 97
        Me.mnuSatisfaction.Name = "mnuSatisfaction"
        '
        'mnuReferringProviders
        '
        Me.mnuReferringProviders.Caption = "Referring Providers"
        Me.mnuReferringProviders.Id = 27
        Me.mnuReferringProviders.Name = "mnuReferringProviders"
        '
        'cmdSchedule
        '
        Me.cmdSchedule.Caption = "&Schedule"
        Me.cmdSchedule.Id = 28
        Me.cmdSchedule.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.cmdSchedule.Name = "cmdSchedule"
        Me.cmdSchedule.Tag = "frmSchedule"
        '
        'mnuUI
        '
        Me.mnuUI.Caption = "User Interface"
        Me.mnuUI.Id = 29
        Me.mnuUI.Name = "mnuUI"
        '
        'mnuDatabase
        '
        Me.mnuDatabase.Caption = "Database"
        Me.mnuDatabase.Id = 32
        Me.mnuDatabase.Name = "mnuDatabase"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Integration"
        Me.BarSubItem1.Id = 33
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "Preferences"
        Me.BarButtonItem12.Id = 34
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'mnuOffice2019
        '
        Me.mnuOffice2019.Caption = "Office 2019"
        Me.mnuOffice2019.Id = 39
        Me.mnuOffice2019.Name = "mnuOffice2019"
        '
        'mnuTools
        '
        Me.mnuTools.Caption = "Tools"
        Me.mnuTools.Id = 40
        Me.mnuTools.Name = "mnuTools"
        '
        'mnuImport
        '
        Me.mnuImport.Caption = "Import"
        Me.mnuImport.Id = 41
        Me.mnuImport.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuImportPatients), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuImportAppointments), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuImportTemplates), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdImportNPIDB)})
        Me.mnuImport.Name = "mnuImport"
        '
        'mnuImportPatients
        '
        Me.mnuImportPatients.Caption = "Patients"
        Me.mnuImportPatients.Id = 47
        Me.mnuImportPatients.Name = "mnuImportPatients"
        '
        'mnuImportAppointments
        '
        Me.mnuImportAppointments.Caption = "Appointments"
        Me.mnuImportAppointments.Id = 48
        Me.mnuImportAppointments.Name = "mnuImportAppointments"
        '
        'mnuImportTemplates
        '
        Me.mnuImportTemplates.Caption = "Templates and Picklists"
        Me.mnuImportTemplates.Id = 49
        Me.mnuImportTemplates.Name = "mnuImportTemplates"
        '
        'cmdImportNPIDB
        '
        Me.cmdImportNPIDB.Caption = "NPI Database"
        Me.cmdImportNPIDB.Id = 183
        Me.cmdImportNPIDB.Name = "cmdImportNPIDB"
        '
        'BarSubItem4
        '
        Me.BarSubItem4.Caption = "Export"
        Me.BarSubItem4.Id = 42
        Me.BarSubItem4.Name = "BarSubItem4"
        '
        'mnuPractice
        '
        Me.mnuPractice.Caption = "Practice"
        Me.mnuPractice.Id = 43
        Me.mnuPractice.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuOpenPractice58), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuClosePractice58), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuNewPractice58)})
        Me.mnuPractice.Name = "mnuPractice"
        '
        'mnuOpenPractice58
        '
        Me.mnuOpenPractice58.Caption = "Open Practice"
        Me.mnuOpenPractice58.Id = 51
        Me.mnuOpenPractice58.Name = "mnuOpenPractice58"
        '
        'mnuClosePractice58
        '
        Me.mnuClosePractice58.Caption = "Close Practice"
        Me.mnuClosePractice58.Id = 52
        Me.mnuClosePractice58.Name = "mnuClosePractice58"
        '
        'mnuNewPractice58
        '
        Me.mnuNewPractice58.Caption = "New Practice"
        Me.mnuNewPractice58.Id = 53
        Me.mnuNewPractice58.Name = "mnuNewPractice58"
        '
        'BarSubItem6
        '
        Me.BarSubItem6.Caption = "BarSubItem6"
        Me.BarSubItem6.Id = 44
        Me.BarSubItem6.Name = "BarSubItem6"
        '
        'BarSubItem7
        '
        Me.BarSubItem7.Caption = "BarSubItem7"
        Me.BarSubItem7.Id = 45
        Me.BarSubItem7.Name = "BarSubItem7"
        '
        'BarSubItem8
        '
        Me.BarSubItem8.Caption = "BarSubItem8"
        Me.BarSubItem8.Id = 46
        Me.BarSubItem8.Name = "BarSubItem8"
        '
        'mnuExport
        '
        Me.mnuExport.Caption = "Export"
        Me.mnuExport.Id = 50
        Me.mnuExport.Name = "mnuExport"
        '
        'mnuBackups
        '
        Me.mnuBackups.Caption = "Backups"
        Me.mnuBackups.Id = 54
        Me.mnuBackups.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdBackup), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuBackupLogs), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuBackupJobs), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuRestoreWizard)})
        Me.mnuBackups.Name = "mnuBackups"
        '
        'cmdBackup
        '
        Me.cmdBackup.Caption = "Backup"
        Me.cmdBackup.Id = 79
        Me.cmdBackup.Name = "cmdBackup"
        '
        'mnuBackupLogs
        '
        Me.mnuBackupLogs.Caption = "Backup Logs"
        Me.mnuBackupLogs.Id = 55
        Me.mnuBackupLogs.Name = "mnuBackupLogs"
        '
        'mnuBackupJobs
        '
        Me.mnuBackupJobs.Caption = "Backup Jobs"
        Me.mnuBackupJobs.Id = 56
        Me.mnuBackupJobs.Name = "mnuBackupJobs"
        '
        'mnuRestoreWizard
        '
        Me.mnuRestoreWizard.Caption = "Restore Wizard"
        Me.mnuRestoreWizard.Id = 57
        Me.mnuRestoreWizard.Name = "mnuRestoreWizard"
        '
        'mnuVisitNotes
        '
        Me.mnuVisitNotes.Caption = "Visit Notes"
        Me.mnuVisitNotes.Id = 58
        Me.mnuVisitNotes.Name = "mnuVisitNotes"
        '
        'mnuPrintNotes
        '
        Me.mnuPrintNotes.Caption = "Print Notes"
        Me.mnuPrintNotes.Id = 59
        Me.mnuPrintNotes.ImageOptions.Image = My.Resources.Resources.printer
        Me.mnuPrintNotes.Name = "mnuPrintNotes"
        '
        'mnuTemplates
        '
        Me.mnuTemplates.Caption = "Templates"
        Me.mnuTemplates.Id = 60
        Me.mnuTemplates.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuEncounterGrids), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTemplateTables), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTemplateDocs), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuReportTables), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuReportLayouts)})
        Me.mnuTemplates.Name = "mnuTemplates"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Visit Tabs"
        Me.BarStaticItem1.Id = 61
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'mnuEncounterGrids
        '
        Me.mnuEncounterGrids.Caption = "Visit Note Tables"
        Me.mnuEncounterGrids.Id = 62
        Me.mnuEncounterGrids.Name = "mnuEncounterGrids"
        '
        'mnuTemplateTables
        '
        Me.mnuTemplateTables.Caption = "Template Tables"
        Me.mnuTemplateTables.Id = 63
        Me.mnuTemplateTables.Name = "mnuTemplateTables"
        '
        'mnuTemplateDocs
        '
        Me.mnuTemplateDocs.Caption = "Templates"
        Me.mnuTemplateDocs.Id = 64
        Me.mnuTemplateDocs.Name = "mnuTemplateDocs"
        '
        'mnuReportTables
        '
        Me.mnuReportTables.Caption = "Report Tables"
        Me.mnuReportTables.Id = 65
        Me.mnuReportTables.Name = "mnuReportTables"
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Caption = "Report Templates"
        Me.BarStaticItem6.Id = 66
        Me.BarStaticItem6.Name = "BarStaticItem6"
        '
        'mnuReportLayouts
        '
        Me.mnuReportLayouts.Caption = "Report Layouts"
        Me.mnuReportLayouts.Id = 67
        Me.mnuReportLayouts.Name = "mnuReportLayouts"
        '
        'mnuDxCodes
        '
        Me.mnuDxCodes.Caption = "Diagnosis Codes"
        Me.mnuDxCodes.Id = 68
        Me.mnuDxCodes.Name = "mnuDxCodes"
        Me.mnuDxCodes.Tag = "frmDiagnosisCodes"
        '
        'BarStaticItem9
        '
        Me.BarStaticItem9.Caption = "Electronic Claims"
        Me.BarStaticItem9.Id = 71
        Me.BarStaticItem9.Name = "BarStaticItem9"
        '
        'mnuClaims
        '
        Me.mnuClaims.Caption = "Claims"
        Me.mnuClaims.Id = 72
        Me.mnuClaims.Name = "mnuClaims"
        '
        'cmdPatients
        '
        Me.cmdPatients.Caption = "&Patients"
        Me.cmdPatients.Id = 73
        Me.cmdPatients.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys))
        Me.cmdPatients.Name = "cmdPatients"
        Me.cmdPatients.Tag = "frmPatient"
        '
        'cmdAcctTypes
        '
        Me.cmdAcctTypes.Caption = "Account Types"
        Me.cmdAcctTypes.Id = 74
        Me.cmdAcctTypes.Name = "cmdAcctTypes"
        '
        'cmdAbout
        '
        Me.cmdAbout.Caption = "About"
        Me.cmdAbout.Id = 75
        Me.cmdAbout.Name = "cmdAbout"
        '
        'cmdHelp
        '
        Me.cmdHelp.Caption = "Help"
        Me.cmdHelp.Id = 76
        Me.cmdHelp.Name = "cmdHelp"
        '
        'cmdAbount
        '
        Me.cmdAbount.Caption = "BarButtonItem1"
        Me.cmdAbount.Id = 77
        Me.cmdAbount.Name = "cmdAbount"
        '
        'mnuAbout
        '
        Me.mnuAbout.Caption = "About"
        Me.mnuAbout.Id = 78
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Tag = "frmAbout"
        '
        'cmdSurgicalProcedures
        '
        Me.cmdSurgicalProcedures.Caption = "Surgical Procedures"
        Me.cmdSurgicalProcedures.Id = 115
        Me.cmdSurgicalProcedures.Name = "cmdSurgicalProcedures"
        '
        'cmdWorkStatus
        '
        Me.cmdWorkStatus.Caption = "Work Status"
        Me.cmdWorkStatus.Id = 116
        Me.cmdWorkStatus.Name = "cmdWorkStatus"
        Me.cmdWorkStatus.Tag = "frmWorkStatus"
        '
        'cmdPrintChart
        '
        Me.cmdPrintChart.Caption = "Print Chart"
        Me.cmdPrintChart.Id = 117
        Me.cmdPrintChart.ImageOptions.Image = My.Resources.Resources.printer
        Me.cmdPrintChart.Name = "cmdPrintChart"
        '
        'cmdCheckEligibility
        '
        Me.cmdCheckEligibility.Caption = "Check Eligibility"
        Me.cmdCheckEligibility.Id = 118
        Me.cmdCheckEligibility.Name = "cmdCheckEligibility"
        Me.cmdCheckEligibility.Tag = "frmEligibility"
        '
        'mnuDesign
        '
        Me.mnuDesign.Caption = "Customize Look"
        Me.mnuDesign.Id = 119
        Me.mnuDesign.ImageOptions.Image = My.Resources.Resources.theme
        Me.mnuDesign.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHdrSkin), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSkin), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThemeColors), New DevExpress.XtraBars.LinkPersistInfo(Me.lblHdrMenuStyle), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUIDefault), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUIUniversal), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUIOffice2007), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUIOffice2010), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUIOffice2013), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUIOffice2019), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuUIMacOffice), New DevExpress.XtraBars.LinkPersistInfo(Me.lblHdrTabbedWindows), New DevExpress.XtraBars.LinkPersistInfo(Me.ckTabs), New DevExpress.XtraBars.LinkPersistInfo(Me.lblHeaderResetUser), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdClearUIPreferences)})
        Me.mnuDesign.Name = "mnuDesign"
        '
        'mnuHdrSkin
        '
        Me.mnuHdrSkin.Caption = "Skin"
        Me.mnuHdrSkin.Id = 130
        Me.mnuHdrSkin.Name = "mnuHdrSkin"
        '
        'mnuSkin
        '
        Me.mnuSkin.AllowSerializeChildren = DevExpress.Utils.DefaultBoolean.[False]
        Me.mnuSkin.Caption = "Skin"
        Me.mnuSkin.Id = 167
        Me.mnuSkin.Name = "mnuSkin"
        '
        'mnuThemeColors
        '
        Me.mnuThemeColors.Enabled = False
        Me.mnuThemeColors.Id = 151
        Me.mnuThemeColors.Name = "mnuThemeColors"
        '
        'lblHdrMenuStyle
        '
        Me.lblHdrMenuStyle.Caption = "Menu Style"
        Me.lblHdrMenuStyle.Id = 142
        Me.lblHdrMenuStyle.Name = "lblHdrMenuStyle"
        '
        'mnuUIDefault
        '
        Me.mnuUIDefault.BindableChecked = True
        Me.mnuUIDefault.Caption = "Default"
        Me.mnuUIDefault.Checked = True
        Me.mnuUIDefault.Id = 158
        Me.mnuUIDefault.Name = "mnuUIDefault"
        '
        'mnuUIUniversal
        '
        Me.mnuUIUniversal.Caption = "Office Universal"
        Me.mnuUIUniversal.Id = 162
        Me.mnuUIUniversal.Name = "mnuUIUniversal"
        '
        'mnuUIOffice2007
        '
        Me.mnuUIOffice2007.Caption = "Office 2007"
        Me.mnuUIOffice2007.Id = 159
        Me.mnuUIOffice2007.Name = "mnuUIOffice2007"
        '
        'mnuUIOffice2010
        '
        Me.mnuUIOffice2010.Caption = "Office 2010"
        Me.mnuUIOffice2010.Id = 160
        Me.mnuUIOffice2010.Name = "mnuUIOffice2010"
        '
        'mnuUIOffice2013
        '
        Me.mnuUIOffice2013.Caption = "Office 2013"
        Me.mnuUIOffice2013.Id = 165
        Me.mnuUIOffice2013.Name = "mnuUIOffice2013"
        '
        'mnuUIOffice2019
        '
        Me.mnuUIOffice2019.Caption = "Office 2019"
        Me.mnuUIOffice2019.Id = 163
        Me.mnuUIOffice2019.Name = "mnuUIOffice2019"
        '
        'mnuUIMacOffice
        '
        Me.mnuUIMacOffice.Caption = "Mac Office"
        Me.mnuUIMacOffice.Id = 161
        Me.mnuUIMacOffice.Name = "mnuUIMacOffice"
        '
        'lblHdrTabbedWindows
        '
        Me.lblHdrTabbedWindows.Caption = "Windows"
        Me.lblHdrTabbedWindows.Id = 147
        Me.lblHdrTabbedWindows.Name = "lblHdrTabbedWindows"
        '
        'ckTabs
        '
        Me.ckTabs.BindableChecked = True
        Me.ckTabs.Caption = "Tabs"
        Me.ckTabs.Checked = True
        Me.ckTabs.Id = 154
        Me.ckTabs.Name = "ckTabs"
        '
        'lblHeaderResetUser
        '
        Me.lblHeaderResetUser.Caption = "Reset"
        Me.lblHeaderResetUser.Id = 243
        Me.lblHeaderResetUser.Name = "lblHeaderResetUser"
        '
        'cmdClearUIPreferences
        '
        Me.cmdClearUIPreferences.Caption = "Clear User Interface Preferences"
        Me.cmdClearUIPreferences.Id = 244
        Me.cmdClearUIPreferences.Name = "cmdClearUIPreferences"
        '
        'cmdSkinPalette
        '
        Me.cmdSkinPalette.Enabled = False
        Me.cmdSkinPalette.Id = 121
        Me.cmdSkinPalette.Name = "cmdSkinPalette"
        '
        'SkinPaletteRibbonGalleryBarItem1
        '
        Me.SkinPaletteRibbonGalleryBarItem1.Caption = "SkinPaletteRibbonGalleryBarItem1"
        Me.SkinPaletteRibbonGalleryBarItem1.Id = 122
        Me.SkinPaletteRibbonGalleryBarItem1.Name = "SkinPaletteRibbonGalleryBarItem1"
        '
        'cboSkin
        '
        Me.cboSkin.Edit = Me.RepositoryItemComboBox1
        Me.cboSkin.Id = 123
        Me.cboSkin.Name = "cboSkin"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'mnuWindows
        '
        Me.mnuWindows.Caption = "Tabbed Interface"
        Me.mnuWindows.Id = 124
        Me.mnuWindows.Name = "mnuWindows"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "/"
        Me.BarStaticItem2.Id = 125
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'cboInterface
        '
        Me.cboInterface.Edit = Me.RepositoryItemComboBox2
        Me.cboInterface.Id = 126
        Me.cboInterface.Name = "cboInterface"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'cboTabs
        '
        Me.cboTabs.Edit = Me.RepositoryItemComboBox3
        Me.cboTabs.Id = 127
        Me.cboTabs.Name = "cboTabs"
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"Tabbed ", "Windows"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'BarHeaderItem1
        '
        Me.BarHeaderItem1.Caption = "111"
        Me.BarHeaderItem1.Id = 128
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 129
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "BarStaticItem3"
        Me.BarStaticItem3.Id = 131
        Me.BarStaticItem3.Name = "BarStaticItem3"
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.BindableChecked = True
        Me.BarCheckItem1.Caption = "BarCheckItem1"
        Me.BarCheckItem1.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.BarCheckItem1.Checked = True
        Me.BarCheckItem1.Id = 132
        Me.BarCheckItem1.Name = "BarCheckItem1"
        '
        'BarCheckItem2
        '
        Me.BarCheckItem2.Caption = "BarCheckItem2"
        Me.BarCheckItem2.Id = 133
        Me.BarCheckItem2.Name = "BarCheckItem2"
        '
        'BarCheckItem3
        '
        Me.BarCheckItem3.Caption = "BarCheckItem3"
        Me.BarCheckItem3.Id = 134
        Me.BarCheckItem3.Name = "BarCheckItem3"
        '
        'BarCheckItem4
        '
        Me.BarCheckItem4.Caption = "BarCheckItem4"
        Me.BarCheckItem4.Id = 135
        Me.BarCheckItem4.Name = "BarCheckItem4"
        '
        'BarCheckItem5
        '
        Me.BarCheckItem5.Caption = "BarCheckItem5"
        Me.BarCheckItem5.Id = 136
        Me.BarCheckItem5.Name = "BarCheckItem5"
        '
        'BarCheckItem6
        '
        Me.BarCheckItem6.Caption = "BarCheckItem6"
        Me.BarCheckItem6.Id = 137
        Me.BarCheckItem6.Name = "BarCheckItem6"
        '
        'BarCheckItem7
        '
        Me.BarCheckItem7.Caption = "BarCheckItem7"
        Me.BarCheckItem7.Id = 138
        Me.BarCheckItem7.Name = "BarCheckItem7"
        '
        'BarCheckItem8
        '
        Me.BarCheckItem8.Caption = "BarCheckItem8"
        Me.BarCheckItem8.Id = 139
        Me.BarCheckItem8.Name = "BarCheckItem8"
        '
        'BarCheckItem9
        '
        Me.BarCheckItem9.Caption = "BarCheckItem9"
        Me.BarCheckItem9.Id = 140
        Me.BarCheckItem9.Name = "BarCheckItem9"
        '
        'BarCheckItem10
        '
        Me.BarCheckItem10.Caption = "BarCheckItem10"
        Me.BarCheckItem10.Id = 141
        Me.BarCheckItem10.Name = "BarCheckItem10"
        '
        'BarCheckItem11
        '
        Me.BarCheckItem11.Caption = "BarCheckItem11"
        Me.BarCheckItem11.Id = 143
        Me.BarCheckItem11.Name = "BarCheckItem11"
        '
        'BarCheckItem12
        '
        Me.BarCheckItem12.Caption = "BarCheckItem12"
        Me.BarCheckItem12.Id = 144
        Me.BarCheckItem12.Name = "BarCheckItem12"
        '
        'BarCheckItem13
        '
        Me.BarCheckItem13.Caption = "BarCheckItem13"
        Me.BarCheckItem13.Id = 145
        Me.BarCheckItem13.Name = "BarCheckItem13"
        '
        'BarCheckItem14
        '
        Me.BarCheckItem14.Caption = "BarCheckItem14"
        Me.BarCheckItem14.Id = 146
        Me.BarCheckItem14.Name = "BarCheckItem14"
        '
        'BarCheckItem15
        '
        Me.BarCheckItem15.Caption = "Tabs"
        Me.BarCheckItem15.Id = 148
        Me.BarCheckItem15.Name = "BarCheckItem15"
        '
        'BarCheckItem16
        '
        Me.BarCheckItem16.Caption = "Windows"
        Me.BarCheckItem16.Id = 149
        Me.BarCheckItem16.Name = "BarCheckItem16"
        '
        'mnuInterfaceStyle
        '
        Me.mnuInterfaceStyle.Caption = "Interface Style"
        Me.mnuInterfaceStyle.Id = 152
        Me.mnuInterfaceStyle.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuExample)})
        Me.mnuInterfaceStyle.Name = "mnuInterfaceStyle"
        '
        'mnuExample
        '
        Me.mnuExample.Caption = "Example"
        Me.mnuExample.Id = 153
        Me.mnuExample.Name = "mnuExample"
        '
        'ckWindows
        '
        Me.ckWindows.Caption = "Windows"
        Me.ckWindows.Id = 155
        Me.ckWindows.Name = "ckWindows"
        '
        'edtCBOMenuStyle
        '
        Me.edtCBOMenuStyle.Edit = Me.cboMenuStyle
        Me.edtCBOMenuStyle.Id = 156
        Me.edtCBOMenuStyle.Name = "edtCBOMenuStyle"
        '
        'cboMenuStyle
        '
        Me.cboMenuStyle.AutoHeight = False
        Me.cboMenuStyle.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboMenuStyle.Items.AddRange(New Object() {"Default", "Office2007", "Office2010", "Office2013", "MacOffice", "OfficeUniversal", "Office2019"})
        Me.cboMenuStyle.Name = "cboMenuStyle"
        Me.cboMenuStyle.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Caption = "Default"
        Me.BarStaticItem4.Id = 157
        Me.BarStaticItem4.Name = "BarStaticItem4"
        '
        'mnuTheme
        '
        Me.mnuTheme.AllowSerializeChildren = DevExpress.Utils.DefaultBoolean.[False]
        Me.mnuTheme.Caption = "Skin"
        Me.mnuTheme.Id = 164
        Me.mnuTheme.Name = "mnuTheme"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "BarButtonItem5"
        Me.BarButtonItem5.Id = 168
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'cmdAddresses
        '
        Me.cmdAddresses.Caption = "Addresses"
        Me.cmdAddresses.Id = 169
        Me.cmdAddresses.Name = "cmdAddresses"
        '
        'mnuOutsideProviders
        '
        Me.mnuOutsideProviders.Caption = "Referring Providers"
        Me.mnuOutsideProviders.Id = 170
        Me.mnuOutsideProviders.Name = "mnuOutsideProviders"
        Me.mnuOutsideProviders.Tag = "frmReferringProviders"
        '
        'mnuFacilities
        '
        Me.mnuFacilities.Caption = "Facilities"
        Me.mnuFacilities.Id = 171
        Me.mnuFacilities.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys))
        Me.mnuFacilities.Name = "mnuFacilities"
        Me.mnuFacilities.Tag = "frmFacilities"
        '
        'mnuAttorneys
        '
        Me.mnuAttorneys.Caption = "Attorneys"
        Me.mnuAttorneys.Id = 172
        Me.mnuAttorneys.Name = "mnuAttorneys"
        Me.mnuAttorneys.Tag = "frmAttorneys"
        '
        'mnuEmployers
        '
        Me.mnuEmployers.Caption = "Employers"
        Me.mnuEmployers.Id = 173
        Me.mnuEmployers.Name = "mnuEmployers"
        Me.mnuEmployers.Tag = "frmEmployers"
        '
        'mnuOtherAddresses
        '
        Me.mnuOtherAddresses.Caption = "Other Addresses"
        Me.mnuOtherAddresses.Id = 174
        Me.mnuOtherAddresses.Name = "mnuOtherAddresses"
        Me.mnuOtherAddresses.Tag = "frmOtherAddresses"
        '
        'mnuDatabaseOptions
        '
        Me.mnuDatabaseOptions.Caption = "Database Options"
        Me.mnuDatabaseOptions.Id = 175
        Me.mnuDatabaseOptions.Name = "mnuDatabaseOptions"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "BarButtonItem6"
        Me.BarButtonItem6.Id = 176
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'mnuOpenPractice
        '
        Me.mnuOpenPractice.Caption = "Open Practice"
        Me.mnuOpenPractice.Id = 177
        Me.mnuOpenPractice.Name = "mnuOpenPractice"
        '
        'mnuClosePractice
        '
        Me.mnuClosePractice.Caption = "Close Practice"
        Me.mnuClosePractice.Id = 178
        Me.mnuClosePractice.Name = "mnuClosePractice"
        '
        'mnuNewPractice
        '
        Me.mnuNewPractice.Caption = "New Practice"
        Me.mnuNewPractice.Id = 179
        Me.mnuNewPractice.Name = "mnuNewPractice"
        '
        'BarSubItem13
        '
        Me.BarSubItem13.Caption = "BarSubItem13"
        Me.BarSubItem13.Id = 180
        Me.BarSubItem13.Name = "BarSubItem13"
        '
        'cmdPicklists
        '
        Me.cmdPicklists.Caption = "Billing Picklists"
        Me.cmdPicklists.Id = 181
        Me.cmdPicklists.Name = "cmdPicklists"
        Me.cmdPicklists.Tag = "frmBillingPicklists"
        '
        'BarSubItem14
        '
        Me.BarSubItem14.Caption = "NPI Database"
        Me.BarSubItem14.Id = 182
        Me.BarSubItem14.Name = "BarSubItem14"
        '
        'cmdPreferences
        '
        Me.cmdPreferences.Caption = "Preferences"
        Me.cmdPreferences.Id = 188
        Me.cmdPreferences.Name = "cmdPreferences"
        Me.cmdPreferences.Tag = "frmPreferences"
        '
        'cmdUserPreferences
        '
        Me.cmdUserPreferences.Caption = "User Preferences"
        Me.cmdUserPreferences.Id = 189
        Me.cmdUserPreferences.Name = "cmdUserPreferences"
        Me.cmdUserPreferences.Tag = "frmUserPreferences"
        '
        'cmdUsers
        '
        Me.cmdUsers.Caption = "Users"
        Me.cmdUsers.Id = 190
        Me.cmdUsers.Name = "cmdUsers"
        Me.cmdUsers.Tag = "frmUsers"
        '
        'cmdSecurityTemplates
        '
        Me.cmdSecurityTemplates.Caption = "User Security Templates"
        Me.cmdSecurityTemplates.Id = 191
        Me.cmdSecurityTemplates.Name = "cmdSecurityTemplates"
        Me.cmdSecurityTemplates.Tag = "frmUserSecurityTemplates"
        '
        'cmdCustomFields
        '
        Me.cmdCustomFields.Caption = "Custom Fields"
        Me.cmdCustomFields.Id = 192
        Me.cmdCustomFields.Name = "cmdCustomFields"
        Me.cmdCustomFields.Tag = "frmCustomFields"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "BarButtonItem11"
        Me.BarButtonItem11.Id = 194
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'cmdRemoteAssistance
        '
        Me.cmdRemoteAssistance.Caption = "Remote Assistance"
        Me.cmdRemoteAssistance.Id = 195
        Me.cmdRemoteAssistance.Name = "cmdRemoteAssistance"
        Me.cmdRemoteAssistance.Tag = "frmRemoteAssistance"
        '
        'cmdResources
        '
        Me.cmdResources.Caption = "Resources"
        Me.cmdResources.Id = 196
        Me.cmdResources.Name = "cmdResources"
        Me.cmdResources.Tag = "frmResources"
        '
        'cmdAppointmentTypes
        '
        Me.cmdAppointmentTypes.Caption = "Appointment Types"
        Me.cmdAppointmentTypes.Id = 197
        Me.cmdAppointmentTypes.Name = "cmdAppointmentTypes"
        Me.cmdAppointmentTypes.Tag = "frmApptTypes"
        '
        'cmdApptStatusCodes
        '
        Me.cmdApptStatusCodes.Caption = "Appointment Status Codes"
        Me.cmdApptStatusCodes.Id = 198
        Me.cmdApptStatusCodes.Name = "cmdApptStatusCodes"
        Me.cmdApptStatusCodes.Tag = "frmAppointmentStatusCodes"
        '
        'cmdTodaysAppointments
        '
        Me.cmdTodaysAppointments.Caption = "Today's Appointments"
        Me.cmdTodaysAppointments.Id = 199
        Me.cmdTodaysAppointments.Name = "cmdTodaysAppointments"
        Me.cmdTodaysAppointments.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInCustomizing
        '
        'cmdVForm
        '
        Me.cmdVForm.Caption = "Jordan's Form"
        Me.cmdVForm.Id = 200
        Me.cmdVForm.Name = "cmdVForm"
        '
        'cmdEDIConnections
        '
        Me.cmdEDIConnections.Caption = "EDI Connections"
        Me.cmdEDIConnections.Id = 201
        Me.cmdEDIConnections.Name = "cmdEDIConnections"
        Me.cmdEDIConnections.Tag = "frmEDIConnection"
        '
        'cmdGuarantors
        '
        Me.cmdGuarantors.Caption = "Guarantors"
        Me.cmdGuarantors.Id = 202
        Me.cmdGuarantors.Name = "cmdGuarantors"
        Me.cmdGuarantors.Tag = "frmGuarantor"
        '
        'cmdTestChart
        '
        Me.cmdTestChart.Caption = "Test Chart"
        Me.cmdTestChart.Id = 203
        Me.cmdTestChart.Name = "cmdTestChart"
        '
        'cmdPatientNotes
        '
        Me.cmdPatientNotes.Caption = "Patient Notes"
        Me.cmdPatientNotes.Id = 204
        Me.cmdPatientNotes.Name = "cmdPatientNotes"
        Me.cmdPatientNotes.Tag = "frmPatientNotes"
        '
        'mnuImportExportReport
        '
        Me.mnuImportExportReport.Caption = "Import \ Export"
        Me.mnuImportExportReport.Id = 207
        Me.mnuImportExportReport.Name = "mnuImportExportReport"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Import Report"
        Me.BarButtonItem7.Id = 208
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Export Report"
        Me.BarButtonItem8.Id = 209
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'cmdExportReport
        '
        Me.cmdExportReport.Caption = "Export Report"
        Me.cmdExportReport.Id = 210
        Me.cmdExportReport.Name = "cmdExportReport"
        '
        'cmdImportReport
        '
        Me.cmdImportReport.Caption = "Import Report"
        Me.cmdImportReport.Id = 211
        Me.cmdImportReport.Name = "cmdImportReport"
        '
        'cmdLocations
        '
        Me.cmdLocations.Caption = "Locations"
        Me.cmdLocations.Id = 212
        Me.cmdLocations.Name = "cmdLocations"
        '
        'cmdFeeScedules
        '
        Me.cmdFeeScedules.Caption = "Fee Schedules"
        Me.cmdFeeScedules.Id = 213
        Me.cmdFeeScedules.Name = "cmdFeeScedules"
        Me.cmdFeeScedules.Tag = "frmFeeSchedules"
        '
        'cmdTaskManager
        '
        Me.cmdTaskManager.Caption = "Task Manager"
        Me.cmdTaskManager.Id = 214
        Me.cmdTaskManager.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys))
        Me.cmdTaskManager.Name = "cmdTaskManager"
        Me.cmdTaskManager.Tag = "frmTaskCenter"
        '
        'cmdQuotes
        '
        Me.cmdQuotes.Caption = "Quotes"
        Me.cmdQuotes.Id = 215
        Me.cmdQuotes.Name = "cmdQuotes"
        Me.cmdQuotes.Tag = "frmQuotes"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "BarButtonItem13"
        Me.BarButtonItem13.Id = 216
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'cmdFileMaker
        '
        Me.cmdFileMaker.Caption = "File Maker"
        Me.cmdFileMaker.Id = 217
        Me.cmdFileMaker.Name = "cmdFileMaker"
        Me.cmdFileMaker.Tag = "frmFileMaker"
        '
        'cmdPractice
        '
        Me.cmdPractice.Caption = "Practice"
        Me.cmdPractice.Id = 219
        Me.cmdPractice.Name = "cmdPractice"
        Me.cmdPractice.Tag = "frmPractice"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "BarButtonItem14"
        Me.BarButtonItem14.Id = 220
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'cmdPatientCategories
        '
        Me.cmdPatientCategories.Caption = "Patient Categories"
        Me.cmdPatientCategories.Id = 223
        Me.cmdPatientCategories.Name = "cmdPatientCategories"
        Me.cmdPatientCategories.Tag = "frmPatCat"
        '
        'cmdPatientWarningCodes
        '
        Me.cmdPatientWarningCodes.Caption = "Warning Codes"
        Me.cmdPatientWarningCodes.Id = 224
        Me.cmdPatientWarningCodes.Name = "cmdPatientWarningCodes"
        Me.cmdPatientWarningCodes.Tag = "frmWarnings"
        '
        'cmdTableMaker
        '
        Me.cmdTableMaker.Caption = "Table Maker"
        Me.cmdTableMaker.Id = 226
        Me.cmdTableMaker.Name = "cmdTableMaker"
        Me.cmdTableMaker.Tag = "frmTableMaker"
        '
        'cmdTransmit
        '
        Me.cmdTransmit.Caption = "Transmit Claims"
        Me.cmdTransmit.Id = 227
        Me.cmdTransmit.Name = "cmdTransmit"
        Me.cmdTransmit.Tag = "frmTransmitClaims"
        '
        'cmdSheets
        '
        Me.cmdSheets.Caption = "Spreadsheets"
        Me.cmdSheets.Id = 228
        Me.cmdSheets.Name = "cmdSheets"
        Me.cmdSheets.Tag = "frmSpreadsheet"
        '
        'cmdAutoPost
        '
        Me.cmdAutoPost.Caption = "Autopost ERAs"
        Me.cmdAutoPost.Id = 230
        Me.cmdAutoPost.Name = "cmdAutoPost"
        Me.cmdAutoPost.Tag = "frmERAAutoPost"
        '
        'cmdERAReasonCodes
        '
        Me.cmdERAReasonCodes.Caption = "ERA Reason Codes"
        Me.cmdERAReasonCodes.Id = 231
        Me.cmdERAReasonCodes.Name = "cmdERAReasonCodes"
        Me.cmdERAReasonCodes.Tag = "frmERAReasonCodes"
        '
        'cmdTransactionCodes
        '
        Me.cmdTransactionCodes.Caption = "Transaction Codes"
        Me.cmdTransactionCodes.Id = 233
        Me.cmdTransactionCodes.Name = "cmdTransactionCodes"
        Me.cmdTransactionCodes.Tag = "frmTransactionCodes"
        '
        'cmdChargesAndPayments
        '
        Me.cmdChargesAndPayments.Caption = "Charges and Payments"
        Me.cmdChargesAndPayments.Id = 237
        Me.cmdChargesAndPayments.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys))
        Me.cmdChargesAndPayments.Name = "cmdChargesAndPayments"
        Me.cmdChargesAndPayments.Tag = "frmBilling"
        '
        'cmdReportDesigner
        '
        Me.cmdReportDesigner.Caption = "Report Designer"
        Me.cmdReportDesigner.Id = 238
        Me.cmdReportDesigner.Name = "cmdReportDesigner"
        Me.cmdReportDesigner.Tag = "frmReportDesigner"
        '
        'cmdPrintReports
        '
        Me.cmdPrintReports.Caption = "All Reports"
        Me.cmdPrintReports.Id = 239
        Me.cmdPrintReports.Name = "cmdPrintReports"
        Me.cmdPrintReports.Tag = "frmAllReports"
        '
        'cmdRegistrationInfo
        '
        Me.cmdRegistrationInfo.Caption = "Registration"
        Me.cmdRegistrationInfo.Id = 240
        Me.cmdRegistrationInfo.Name = "cmdRegistrationInfo"
        Me.cmdRegistrationInfo.Tag = "frmRegistration"
        '
        'cmdCheckForUpdates
        '
        Me.cmdCheckForUpdates.Caption = "Check for Updates"
        Me.cmdCheckForUpdates.Id = 242
        Me.cmdCheckForUpdates.Name = "cmdCheckForUpdates"
        Me.cmdCheckForUpdates.Tag = "frmCheckForUpdates"
        '
        'cmdVertical
        '
        Me.cmdVertical.Caption = "Vertical"
        Me.cmdVertical.Id = 245
        Me.cmdVertical.Name = "cmdVertical"
        '
        'cmdHorizontal
        '
        Me.cmdHorizontal.Caption = "Horizontal"
        Me.cmdHorizontal.Id = 246
        Me.cmdHorizontal.Name = "cmdHorizontal"
        '
        'cmdCascade
        '
        Me.cmdCascade.Caption = "Cascade"
        Me.cmdCascade.Id = 247
        Me.cmdCascade.Name = "cmdCascade"
        '
        'cmdChangePassword
        '
        Me.cmdChangePassword.Caption = "Change Password"
        Me.cmdChangePassword.Id = 248
        Me.cmdChangePassword.Name = "cmdChangePassword"
        Me.cmdChangePassword.Tag = "frmChangePassword"
        '
        'cmdSecurityCenter
        '
        Me.cmdSecurityCenter.Caption = "Security Center"
        Me.cmdSecurityCenter.Id = 249
        Me.cmdSecurityCenter.Name = "cmdSecurityCenter"
        Me.cmdSecurityCenter.Tag = ""
        '
        'ribSchedule
        '
        Me.ribSchedule.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgAppointment, Me.rpgApptCodes})
        Me.ribSchedule.Name = "ribSchedule"
        Me.ribSchedule.Text = "Schedule"
        '
        'rpgAppointment
        '
        Me.rpgAppointment.ItemLinks.Add(Me.cmdSchedule)
        Me.rpgAppointment.ItemLinks.Add(Me.cmdTodaysAppointments)
        Me.rpgAppointment.Name = "rpgAppointment"
        Me.rpgAppointment.Text = "Appointment"
        '
        'rpgApptCodes
        '
        Me.rpgApptCodes.ItemLinks.Add(Me.cmdResources)
        Me.rpgApptCodes.ItemLinks.Add(Me.cmdAppointmentTypes)
        Me.rpgApptCodes.ItemLinks.Add(Me.cmdApptStatusCodes)
        Me.rpgApptCodes.Name = "rpgApptCodes"
        Me.rpgApptCodes.Text = "Appointment Codes"
        '
        'ribPatients
        '
        Me.ribPatients.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ribPatientDemographics, Me.rpgEligibilityResults, Me.rpgPatientNotes, Me.rpgPatientTools, Me.rpgPatientChartCodes})
        Me.ribPatients.Name = "ribPatients"
        Me.ribPatients.Text = "Patients"
        '
        'ribPatientDemographics
        '
        Me.ribPatientDemographics.ItemLinks.Add(Me.cmdPatients)
        Me.ribPatientDemographics.ItemLinks.Add(Me.cmdGuarantors)
        Me.ribPatientDemographics.Name = "ribPatientDemographics"
        Me.ribPatientDemographics.Text = "Demographics"
        '
        'rpgEligibilityResults
        '
        Me.rpgEligibilityResults.ItemLinks.Add(Me.cmdCheckEligibility)
        Me.rpgEligibilityResults.ItemLinks.Add(Me.cmdEligibilityResults)
        Me.rpgEligibilityResults.Name = "rpgEligibilityResults"
        Me.rpgEligibilityResults.Text = "Eligibility"
        '
        'rpgPatientNotes
        '
        Me.rpgPatientNotes.ItemLinks.Add(Me.cmdPatientNotes)
        Me.rpgPatientNotes.Name = "rpgPatientNotes"
        Me.rpgPatientNotes.Text = "Patient Notes"
        '
        'rpgPatientTools
        '
        Me.rpgPatientTools.ItemLinks.Add(Me.cmdDefaultPatient)
        Me.rpgPatientTools.ItemLinks.Add(Me.cmdMergePatients)
        Me.rpgPatientTools.ItemLinks.Add(Me.cmdArchivePatients)
        Me.rpgPatientTools.Name = "rpgPatientTools"
        Me.rpgPatientTools.Text = "Patient Tools"
        '
        'rpgPatientChartCodes
        '
        Me.rpgPatientChartCodes.ItemLinks.Add(Me.cmdPatientCategories)
        Me.rpgPatientChartCodes.ItemLinks.Add(Me.cmdPatientWarningCodes)
        Me.rpgPatientChartCodes.ItemLinks.Add(Me.cmdWorkStatus)
        Me.rpgPatientChartCodes.Name = "rpgPatientChartCodes"
        Me.rpgPatientChartCodes.Text = "Chart Codes"
        '
        'ribClinical
        '
        Me.ribClinical.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgNotes, Me.rpgTemplates, Me.rpgClinicalPrint, Me.rpgClinicalPicklists})
        Me.ribClinical.Name = "ribClinical"
        Me.ribClinical.Text = "Clinical"
        Me.ribClinical.Visible = False
        '
        'rpgNotes
        '
        Me.rpgNotes.ItemLinks.Add(Me.mnuVisitNotes)
        Me.rpgNotes.Name = "rpgNotes"
        Me.rpgNotes.Text = "Notes"
        '
        'rpgTemplates
        '
        Me.rpgTemplates.ItemLinks.Add(Me.mnuTemplates)
        Me.rpgTemplates.Name = "rpgTemplates"
        Me.rpgTemplates.Text = "Templates"
        '
        'rpgClinicalPrint
        '
        Me.rpgClinicalPrint.ItemLinks.Add(Me.cmdPrintChart)
        Me.rpgClinicalPrint.ItemLinks.Add(Me.mnuPrintNotes)
        Me.rpgClinicalPrint.Name = "rpgClinicalPrint"
        Me.rpgClinicalPrint.Text = "Print"
        '
        'rpgClinicalPicklists
        '
        Me.rpgClinicalPicklists.ItemLinks.Add(Me.mnuPicklists)
        Me.rpgClinicalPicklists.ItemLinks.Add(Me.cmdSurgicalProcedures)
        Me.rpgClinicalPicklists.Name = "rpgClinicalPicklists"
        Me.rpgClinicalPicklists.Text = "Clinical Picklists"
        '
        'ribBilling
        '
        Me.ribBilling.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgChargeEntry, Me.rpgTasks, Me.rpgPayments, Me.rpgBillingCodesTables, Me.RibbonPageGroup1, Me.rpgImportantAddresses, Me.rpgAddresses, Me.rpgPractice})
        Me.ribBilling.Name = "ribBilling"
        Me.ribBilling.Text = "Billing"
        '
        'rpgChargeEntry
        '
        Me.rpgChargeEntry.ItemLinks.Add(Me.cmdChargesAndPayments)
        Me.rpgChargeEntry.Name = "rpgChargeEntry"
        Me.rpgChargeEntry.Text = "Data Entry"
        '
        'rpgTasks
        '
        Me.rpgTasks.ItemLinks.Add(Me.cmdTaskManager)
        Me.rpgTasks.ItemLinks.Add(Me.cmdTransmit)
        Me.rpgTasks.Name = "rpgTasks"
        Me.rpgTasks.Text = "Tasks"
        '
        'rpgPayments
        '
        Me.rpgPayments.ItemLinks.Add(Me.cmdAutoPost)
        Me.rpgPayments.ItemLinks.Add(Me.cmdERAReasonCodes)
        Me.rpgPayments.Name = "rpgPayments"
        Me.rpgPayments.Text = "Payments"
        '
        'rpgBillingCodesTables
        '
        Me.rpgBillingCodesTables.ItemLinks.Add(Me.cmdTransactionCodes)
        Me.rpgBillingCodesTables.ItemLinks.Add(Me.mnuDxCodes)
        Me.rpgBillingCodesTables.ItemLinks.Add(Me.cmdFeeScedules)
        Me.rpgBillingCodesTables.Name = "rpgBillingCodesTables"
        Me.rpgBillingCodesTables.Text = "Billing Codes"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.cmdPicklists)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Billing Picklists"
        '
        'rpgImportantAddresses
        '
        Me.rpgImportantAddresses.ItemLinks.Add(Me.mnuProviders)
        Me.rpgImportantAddresses.ItemLinks.Add(Me.mnuInsurance)
        Me.rpgImportantAddresses.ItemLinks.Add(Me.mnuOutsideProviders)
        Me.rpgImportantAddresses.Name = "rpgImportantAddresses"
        Me.rpgImportantAddresses.Text = "Important Contacts"
        '
        'rpgAddresses
        '
        Me.rpgAddresses.ItemLinks.Add(Me.mnuFacilities)
        Me.rpgAddresses.ItemLinks.Add(Me.mnuAttorneys)
        Me.rpgAddresses.ItemLinks.Add(Me.mnuEmployers)
        Me.rpgAddresses.ItemLinks.Add(Me.mnuOtherAddresses)
        Me.rpgAddresses.Name = "rpgAddresses"
        Me.rpgAddresses.Text = "Other Contacts"
        '
        'rpgPractice
        '
        Me.rpgPractice.ItemLinks.Add(Me.cmdPractice)
        Me.rpgPractice.Name = "rpgPractice"
        Me.rpgPractice.Text = "Practice"
        '
        'ribReports
        '
        Me.ribReports.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgCoreReports, Me.rpgFavoriteReports, Me.rpgAllReports, Me.rpgCustomReports, Me.rpgFileMaker, Me.rpgSpreadSheetReports})
        Me.ribReports.Name = "ribReports"
        Me.ribReports.Text = "Reports"
        '
        'rpgCoreReports
        '
        Me.rpgCoreReports.Name = "rpgCoreReports"
        Me.rpgCoreReports.Text = "Core Reports"
        '
        'rpgFavoriteReports
        '
        Me.rpgFavoriteReports.AllowTextClipping = False
        Me.rpgFavoriteReports.Name = "rpgFavoriteReports"
        Me.rpgFavoriteReports.Text = "Favorite Reports"
        '
        'rpgAllReports
        '
        Me.rpgAllReports.ItemLinks.Add(Me.cmdPrintReports)
        Me.rpgAllReports.Name = "rpgAllReports"
        Me.rpgAllReports.Text = "All Reports"
        '
        'rpgCustomReports
        '
        Me.rpgCustomReports.AllowTextClipping = False
        Me.rpgCustomReports.ItemLinks.Add(Me.cmdReportDesigner)
        Me.rpgCustomReports.Name = "rpgCustomReports"
        Me.rpgCustomReports.Text = "Graphical Reports"
        '
        'rpgFileMaker
        '
        Me.rpgFileMaker.ItemLinks.Add(Me.cmdFileMaker)
        Me.rpgFileMaker.Name = "rpgFileMaker"
        Me.rpgFileMaker.Text = "Text Reports"
        '
        'rpgSpreadSheetReports
        '
        Me.rpgSpreadSheetReports.AllowTextClipping = False
        Me.rpgSpreadSheetReports.ItemLinks.Add(Me.cmdTableMaker)
        Me.rpgSpreadSheetReports.ItemLinks.Add(Me.cmdSheets)
        Me.rpgSpreadSheetReports.Name = "rpgSpreadSheetReports"
        Me.rpgSpreadSheetReports.Text = "Spreadsheet Reports"
        '
        'ribAdmin
        '
        Me.ribAdmin.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2, Me.rpgUsers, Me.rpgCustomFields, Me.rpgBackups, Me.rpgImportExport, Me.rpgQuotes, Me.rpgInteroperability})
        Me.ribAdmin.Name = "ribAdmin"
        Me.ribAdmin.Text = "Admin"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.cmdPreferences)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.cmdUserPreferences)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Preferences"
        '
        'rpgUsers
        '
        Me.rpgUsers.ItemLinks.Add(Me.cmdUsers)
        Me.rpgUsers.ItemLinks.Add(Me.cmdSecurityTemplates)
        Me.rpgUsers.ItemLinks.Add(Me.cmdChangePassword)
        Me.rpgUsers.Name = "rpgUsers"
        Me.rpgUsers.Text = "Users"
        '
        'rpgCustomFields
        '
        Me.rpgCustomFields.ItemLinks.Add(Me.cmdCustomFields)
        Me.rpgCustomFields.Name = "rpgCustomFields"
        Me.rpgCustomFields.Text = "Custom Fields"
        '
        'rpgBackups
        '
        Me.rpgBackups.ItemLinks.Add(Me.mnuBackups)
        Me.rpgBackups.Name = "rpgBackups"
        Me.rpgBackups.Text = "Backups"
        '
        'rpgImportExport
        '
        Me.rpgImportExport.ItemLinks.Add(Me.mnuImport)
        Me.rpgImportExport.ItemLinks.Add(Me.mnuExport)
        Me.rpgImportExport.Name = "rpgImportExport"
        Me.rpgImportExport.Text = "External Data"
        '
        'rpgQuotes
        '
        Me.rpgQuotes.ItemLinks.Add(Me.cmdQuotes)
        Me.rpgQuotes.Name = "rpgQuotes"
        Me.rpgQuotes.Text = "Quotes"
        '
        'rpgInteroperability
        '
        Me.rpgInteroperability.ItemLinks.Add(Me.cmdEDIConnections)
        Me.rpgInteroperability.Name = "rpgInteroperability"
        Me.rpgInteroperability.Text = "Interoperability"
        '
        'ribSiteAdmin
        '
        Me.ribSiteAdmin.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgSecurityCenter})
        Me.ribSiteAdmin.Name = "ribSiteAdmin"
        Me.ribSiteAdmin.Text = "Site Admin"
        Me.ribSiteAdmin.Visible = False
        '
        'rpgSecurityCenter
        '
        Me.rpgSecurityCenter.ItemLinks.Add(Me.cmdSecurityCenter)
        Me.rpgSecurityCenter.Name = "rpgSecurityCenter"
        Me.rpgSecurityCenter.Text = "Security Center"
        '
        'ribWindow
        '
        Me.ribWindow.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgTile})
        Me.ribWindow.Name = "ribWindow"
        Me.ribWindow.Text = "Window"
        '
        'rpgTile
        '
        Me.rpgTile.ItemLinks.Add(Me.cmdVertical)
        Me.rpgTile.ItemLinks.Add(Me.cmdHorizontal)
        Me.rpgTile.ItemLinks.Add(Me.cmdCascade)
        Me.rpgTile.Name = "rpgTile"
        Me.rpgTile.Text = "Tile"
        '
        'ribHelp
        '
        Me.ribHelp.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup14, Me.RibbonPageGroup15, Me.rpgRemoteAssistance})
        Me.ribHelp.Name = "ribHelp"
        Me.ribHelp.Text = "Help"
        '
        'RibbonPageGroup14
        '
        Me.RibbonPageGroup14.ItemLinks.Add(Me.cmdHelp)
        Me.RibbonPageGroup14.ItemLinks.Add(Me.cmdCheckForUpdates)
        Me.RibbonPageGroup14.Name = "RibbonPageGroup14"
        Me.RibbonPageGroup14.Text = "Help"
        '
        'RibbonPageGroup15
        '
        Me.RibbonPageGroup15.ItemLinks.Add(Me.mnuAbout)
        Me.RibbonPageGroup15.ItemLinks.Add(Me.cmdRegistrationInfo)
        Me.RibbonPageGroup15.Name = "RibbonPageGroup15"
        Me.RibbonPageGroup15.Text = "About"
        '
        'rpgRemoteAssistance
        '
        Me.rpgRemoteAssistance.ItemLinks.Add(Me.cmdRemoteAssistance)
        Me.rpgRemoteAssistance.Name = "rpgRemoteAssistance"
        Me.rpgRemoteAssistance.Text = "Remote Assistance"
        '
        'mdiTabManager
        '
        Me.mdiTabManager.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.InActiveTabPageAndTabControlHeader
        '
        'tmrGo
        '
        '
        'StatusCurrent
        '
        Me.StatusCurrent.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.lblUserName, Me.lblCurrentUser, Me.lblWindowsUser, Me.lblCurrentTherapist, Me.lblCurrentTherapistQCode, Me.lblCurrentAction, Me.cmdInterop, Me.lblCurrentActivity})
        Me.StatusCurrent.Location = New System.Drawing.Point(0, 1090)
        Me.StatusCurrent.Name = "StatusCurrent"
        Me.StatusCurrent.Size = New System.Drawing.Size(1521, 22)
        Me.StatusCurrent.TabIndex = 5
        Me.StatusCurrent.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(73, 17)
        Me.ToolStripStatusLabel2.Text = "Current User"
        '
        'lblUserName
        '
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(73, 17)
        Me.lblUserName.Text = "Current User"
        Me.lblUserName.Visible = False
        '
        'lblCurrentUser
        '
        Me.lblCurrentUser.BackColor = System.Drawing.SystemColors.Control
        Me.lblCurrentUser.Name = "lblCurrentUser"
        Me.lblCurrentUser.Size = New System.Drawing.Size(10, 17)
        Me.lblCurrentUser.Text = " "
        '
        'lblWindowsUser
        '
        Me.lblWindowsUser.Name = "lblWindowsUser"
        Me.lblWindowsUser.Size = New System.Drawing.Size(62, 17)
        Me.lblWindowsUser.Text = "Windows: "
        '
        'lblCurrentTherapist
        '
        Me.lblCurrentTherapist.BackColor = System.Drawing.SystemColors.Control
        Me.lblCurrentTherapist.IsLink = True
        Me.lblCurrentTherapist.Name = "lblCurrentTherapist"
        Me.lblCurrentTherapist.Size = New System.Drawing.Size(10, 17)
        Me.lblCurrentTherapist.Text = " "
        Me.lblCurrentTherapist.Visible = False
        Me.lblCurrentTherapist.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'lblCurrentTherapistQCode
        '
        Me.lblCurrentTherapistQCode.Name = "lblCurrentTherapistQCode"
        Me.lblCurrentTherapistQCode.Size = New System.Drawing.Size(0, 17)
        Me.lblCurrentTherapistQCode.Visible = False
        '
        'lblCurrentAction
        '
        Me.lblCurrentAction.Name = "lblCurrentAction"
        Me.lblCurrentAction.Size = New System.Drawing.Size(0, 17)
        '
        'cmdInterop
        '
        Me.cmdInterop.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFTPShowStatus, Me.mnuFTPShowLargeStatus})
        Me.cmdInterop.Image = My.Resources.Resources.Interop
        Me.cmdInterop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdInterop.Name = "cmdInterop"
        Me.cmdInterop.Size = New System.Drawing.Size(94, 20)
        Me.cmdInterop.Text = "EDI Status: "
        '
        'mnuFTPShowStatus
        '
        Me.mnuFTPShowStatus.Name = "mnuFTPShowStatus"
        Me.mnuFTPShowStatus.Size = New System.Drawing.Size(170, 22)
        Me.mnuFTPShowStatus.Text = "Show Status"
        '
        'mnuFTPShowLargeStatus
        '
        Me.mnuFTPShowLargeStatus.Name = "mnuFTPShowLargeStatus"
        Me.mnuFTPShowLargeStatus.Size = New System.Drawing.Size(170, 22)
        Me.mnuFTPShowLargeStatus.Text = "Show Large Status"
        '
        'lblCurrentActivity
        '
        Me.lblCurrentActivity.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblCurrentActivity.Name = "lblCurrentActivity"
        Me.lblCurrentActivity.Size = New System.Drawing.Size(1184, 17)
        Me.lblCurrentActivity.Spring = True
        Me.lblCurrentActivity.Text = "ESC :Close Window  F2:Save  F3:Search  Insert:Add  Ctrl+E:Edit"
        '
        'tmrMoveReminder
        '
        Me.tmrMoveReminder.Interval = 10
        '
        'tmrRemoveReminder
        '
        '
        'tmrOpenPMDB
        '
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "*.csv|*.csv|*.*|*.*"
        Me.dlgOpen.FilterIndex = 0
        Me.dlgOpen.Title = "Choose the NPI CSV File"
        '
        'flyPanelInterop
        '
        Me.flyPanelInterop.Controls.Add(Me.flyControlInterop)
        Me.flyPanelInterop.Location = New System.Drawing.Point(363, 589)
        Me.flyPanelInterop.Name = "flyPanelInterop"
        Me.flyPanelInterop.Options.AnchorType = DevExpress.Utils.Win.PopupToolWindowAnchor.TopRight
        Me.flyPanelInterop.OptionsBeakPanel.AnimationType = DevExpress.Utils.Win.PopupToolWindowAnimation.Slide
        Me.flyPanelInterop.OptionsBeakPanel.BeakLocation = DevExpress.Utils.BeakPanelBeakLocation.Left
        Me.flyPanelInterop.OptionsBeakPanel.Opacity = 0.8R
        Me.flyPanelInterop.OwnerControl = Me.StatusCurrent
        Me.flyPanelInterop.Size = New System.Drawing.Size(782, 465)
        Me.flyPanelInterop.TabIndex = 8
        '
        'flyControlInterop
        '
        Me.flyControlInterop.Controls.Add(Me.splitFTPManualMode)
        Me.flyControlInterop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flyControlInterop.FlyoutPanel = Me.flyPanelInterop
        Me.flyControlInterop.Location = New System.Drawing.Point(0, 0)
        Me.flyControlInterop.Name = "flyControlInterop"
        Me.flyControlInterop.Size = New System.Drawing.Size(782, 465)
        Me.flyControlInterop.TabIndex = 0
        '
        'splitFTPManualMode
        '
        Me.splitFTPManualMode.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitFTPManualMode.Horizontal = False
        Me.splitFTPManualMode.Location = New System.Drawing.Point(5, 5)
        Me.splitFTPManualMode.Name = "splitFTPManualMode"
        '
        'splitFTPManualMode.Panel1
        '
        Me.splitFTPManualMode.Panel1.Controls.Add(Me.splitFTPSettings)
        Me.splitFTPManualMode.Panel1.Controls.Add(Me.toolStripManualMode)
        Me.splitFTPManualMode.Panel1.Text = "Panel1"
        '
        'splitFTPManualMode.Panel2
        '
        Me.splitFTPManualMode.Panel2.Controls.Add(Me.lsvRemoteFiles)
        Me.splitFTPManualMode.Panel2.Controls.Add(Me.cmdDeleteFile)
        Me.splitFTPManualMode.Panel2.Controls.Add(Me.lsvLocalFiles)
        Me.splitFTPManualMode.Panel2.Controls.Add(Me.txtRemoteDir)
        Me.splitFTPManualMode.Panel2.Controls.Add(Me.lblLocalFiles)
        Me.splitFTPManualMode.Panel2.Controls.Add(Me.Label1)
        Me.splitFTPManualMode.Panel2.Controls.Add(Me.txtLocalDir)
        Me.splitFTPManualMode.Panel2.Controls.Add(Me.cmdUpload)
        Me.splitFTPManualMode.Panel2.Controls.Add(Me.cmdLookupLocalDir)
        Me.splitFTPManualMode.Panel2.Controls.Add(Me.cmdDownload)
        Me.splitFTPManualMode.Panel2.Text = "Panel2"
        Me.splitFTPManualMode.Size = New System.Drawing.Size(774, 457)
        Me.splitFTPManualMode.SplitterPosition = 226
        Me.splitFTPManualMode.TabIndex = 36
        '
        'splitFTPSettings
        '
        Me.splitFTPSettings.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitFTPSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitFTPSettings.Location = New System.Drawing.Point(0, 25)
        Me.splitFTPSettings.Name = "splitFTPSettings"
        '
        'splitFTPSettings.Panel1
        '
        Me.splitFTPSettings.Panel1.Controls.Add(Me.lstStatus)
        Me.splitFTPSettings.Panel1.Text = "Panel1"
        '
        'splitFTPSettings.Panel2
        '
        Me.splitFTPSettings.Panel2.Controls.Add(Me.layoutControlFTPServerSettings)
        Me.splitFTPSettings.Panel2.Text = "Panel2"
        Me.splitFTPSettings.Size = New System.Drawing.Size(774, 201)
        Me.splitFTPSettings.SplitterPosition = 419
        Me.splitFTPSettings.TabIndex = 26
        '
        'lstStatus
        '
        Me.lstStatus.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.lstStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstStatus.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lstStatus.FormattingEnabled = True
        Me.lstStatus.ItemHeight = 16
        Me.lstStatus.Location = New System.Drawing.Point(0, 0)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.Size = New System.Drawing.Size(419, 201)
        Me.lstStatus.TabIndex = 1
        '
        'layoutControlFTPServerSettings
        '
        Me.layoutControlFTPServerSettings.Controls.Add(Me.txtFTPAddress)
        Me.layoutControlFTPServerSettings.Controls.Add(Me.txtFTPPort)
        Me.layoutControlFTPServerSettings.Controls.Add(Me.txtFTPUser)
        Me.layoutControlFTPServerSettings.Controls.Add(Me.txtFTPPassword)
        Me.layoutControlFTPServerSettings.Controls.Add(Me.cboFTPKeyExchange)
        Me.layoutControlFTPServerSettings.Controls.Add(Me.cboFTPType)
        Me.layoutControlFTPServerSettings.Controls.Add(Me.txtFTPKeyFile)
        Me.layoutControlFTPServerSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutControlFTPServerSettings.Location = New System.Drawing.Point(0, 0)
        Me.layoutControlFTPServerSettings.Name = "layoutControlFTPServerSettings"
        Me.layoutControlFTPServerSettings.Root = Me.Root
        Me.layoutControlFTPServerSettings.Size = New System.Drawing.Size(349, 201)
        Me.layoutControlFTPServerSettings.TabIndex = 0
        Me.layoutControlFTPServerSettings.Text = "LayoutControl1"
        '
        'txtFTPAddress
        '
        Me.txtFTPAddress.Location = New System.Drawing.Point(84, 12)
        Me.txtFTPAddress.MenuManager = Me.ribbonMain
        Me.txtFTPAddress.Name = "txtFTPAddress"
        Me.txtFTPAddress.Size = New System.Drawing.Size(253, 20)
        Me.txtFTPAddress.StyleController = Me.layoutControlFTPServerSettings
        Me.txtFTPAddress.TabIndex = 4
        '
        'txtFTPPort
        '
        Me.txtFTPPort.Location = New System.Drawing.Point(84, 36)
        Me.txtFTPPort.MenuManager = Me.ribbonMain
        Me.txtFTPPort.Name = "txtFTPPort"
        Me.txtFTPPort.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtFTPPort.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtFTPPort.Properties.MaskSettings.Set("autoHideDecimalSeparator", True)
        Me.txtFTPPort.Size = New System.Drawing.Size(253, 20)
        Me.txtFTPPort.StyleController = Me.layoutControlFTPServerSettings
        Me.txtFTPPort.TabIndex = 5
        '
        'txtFTPUser
        '
        Me.txtFTPUser.Location = New System.Drawing.Point(84, 108)
        Me.txtFTPUser.MenuManager = Me.ribbonMain
        Me.txtFTPUser.Name = "txtFTPUser"
        Me.txtFTPUser.Size = New System.Drawing.Size(253, 20)
        Me.txtFTPUser.StyleController = Me.layoutControlFTPServerSettings
        Me.txtFTPUser.TabIndex = 7
        '
        'txtFTPPassword
        '
        Me.txtFTPPassword.Location = New System.Drawing.Point(84, 132)
        Me.txtFTPPassword.MenuManager = Me.ribbonMain
        Me.txtFTPPassword.Name = "txtFTPPassword"
        Me.txtFTPPassword.Size = New System.Drawing.Size(253, 20)
        Me.txtFTPPassword.StyleController = Me.layoutControlFTPServerSettings
        Me.txtFTPPassword.TabIndex = 8
        '
        'cboFTPKeyExchange
        '
        Me.cboFTPKeyExchange.Location = New System.Drawing.Point(84, 84)
        Me.cboFTPKeyExchange.MenuManager = Me.ribbonMain
        Me.cboFTPKeyExchange.Name = "cboFTPKeyExchange"
        Me.cboFTPKeyExchange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFTPKeyExchange.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFTPKeyExchange.Size = New System.Drawing.Size(253, 20)
        Me.cboFTPKeyExchange.StyleController = Me.layoutControlFTPServerSettings
        Me.cboFTPKeyExchange.TabIndex = 9
        '
        'cboFTPType
        '
        Me.cboFTPType.Location = New System.Drawing.Point(84, 60)
        Me.cboFTPType.MenuManager = Me.ribbonMain
        Me.cboFTPType.Name = "cboFTPType"
        Me.cboFTPType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFTPType.Properties.Items.AddRange(New Object() {"SFTP", "FTPS", "FTP"})
        Me.cboFTPType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFTPType.Size = New System.Drawing.Size(253, 20)
        Me.cboFTPType.StyleController = Me.layoutControlFTPServerSettings
        Me.cboFTPType.TabIndex = 10
        '
        'txtFTPKeyFile
        '
        Me.txtFTPKeyFile.Location = New System.Drawing.Point(84, 156)
        Me.txtFTPKeyFile.MenuManager = Me.ribbonMain
        Me.txtFTPKeyFile.Name = "txtFTPKeyFile"
        Me.txtFTPKeyFile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFTPKeyFile.Size = New System.Drawing.Size(253, 20)
        Me.txtFTPKeyFile.StyleController = Me.layoutControlFTPServerSettings
        Me.txtFTPKeyFile.TabIndex = 11
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFTPAddress, Me.lciFTPPort, Me.lciFTPUser, Me.lciFTPPassword, Me.lciFTPKeyExchange, Me.lciFTPType, Me.lciFTPKeyFile})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(349, 201)
        Me.Root.TextVisible = False
        '
        'lciFTPAddress
        '
        Me.lciFTPAddress.Control = Me.txtFTPAddress
        Me.lciFTPAddress.Location = New System.Drawing.Point(0, 0)
        Me.lciFTPAddress.Name = "lciFTPAddress"
        Me.lciFTPAddress.Size = New System.Drawing.Size(329, 24)
        Me.lciFTPAddress.Text = "Address"
        Me.lciFTPAddress.TextSize = New System.Drawing.Size(68, 13)
        '
        'lciFTPPort
        '
        Me.lciFTPPort.Control = Me.txtFTPPort
        Me.lciFTPPort.Location = New System.Drawing.Point(0, 24)
        Me.lciFTPPort.Name = "lciFTPPort"
        Me.lciFTPPort.Size = New System.Drawing.Size(329, 24)
        Me.lciFTPPort.Text = "Port"
        Me.lciFTPPort.TextSize = New System.Drawing.Size(68, 13)
        '
        'lciFTPUser
        '
        Me.lciFTPUser.Control = Me.txtFTPUser
        Me.lciFTPUser.Location = New System.Drawing.Point(0, 96)
        Me.lciFTPUser.Name = "lciFTPUser"
        Me.lciFTPUser.Size = New System.Drawing.Size(329, 24)
        Me.lciFTPUser.Text = "User"
        Me.lciFTPUser.TextSize = New System.Drawing.Size(68, 13)
        '
        'lciFTPPassword
        '
        Me.lciFTPPassword.Control = Me.txtFTPPassword
        Me.lciFTPPassword.Location = New System.Drawing.Point(0, 120)
        Me.lciFTPPassword.Name = "lciFTPPassword"
        Me.lciFTPPassword.Size = New System.Drawing.Size(329, 24)
        Me.lciFTPPassword.Text = "Password"
        Me.lciFTPPassword.TextSize = New System.Drawing.Size(68, 13)
        '
        'lciFTPKeyExchange
        '
        Me.lciFTPKeyExchange.Control = Me.cboFTPKeyExchange
        Me.lciFTPKeyExchange.Location = New System.Drawing.Point(0, 72)
        Me.lciFTPKeyExchange.Name = "lciFTPKeyExchange"
        Me.lciFTPKeyExchange.Size = New System.Drawing.Size(329, 24)
        Me.lciFTPKeyExchange.Text = "Key Exchange"
        Me.lciFTPKeyExchange.TextSize = New System.Drawing.Size(68, 13)
        '
        'lciFTPType
        '
        Me.lciFTPType.Control = Me.cboFTPType
        Me.lciFTPType.Location = New System.Drawing.Point(0, 48)
        Me.lciFTPType.Name = "lciFTPType"
        Me.lciFTPType.Size = New System.Drawing.Size(329, 24)
        Me.lciFTPType.Text = "Type"
        Me.lciFTPType.TextSize = New System.Drawing.Size(68, 13)
        '
        'lciFTPKeyFile
        '
        Me.lciFTPKeyFile.Control = Me.txtFTPKeyFile
        Me.lciFTPKeyFile.Location = New System.Drawing.Point(0, 144)
        Me.lciFTPKeyFile.Name = "lciFTPKeyFile"
        Me.lciFTPKeyFile.Size = New System.Drawing.Size(329, 37)
        Me.lciFTPKeyFile.Text = "Key File"
        Me.lciFTPKeyFile.TextSize = New System.Drawing.Size(68, 13)
        '
        'toolStripManualMode
        '
        Me.toolStripManualMode.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblServer, Me.cboServer, Me.cmdFTPMenu, Me.cmdConnect})
        Me.toolStripManualMode.Location = New System.Drawing.Point(0, 0)
        Me.toolStripManualMode.Name = "toolStripManualMode"
        Me.toolStripManualMode.Size = New System.Drawing.Size(774, 25)
        Me.toolStripManualMode.TabIndex = 25
        '
        'lblServer
        '
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(89, 22)
        Me.lblServer.Text = "EDI Connection"
        '
        'cboServer
        '
        Me.cboServer.Name = "cboServer"
        Me.cboServer.Size = New System.Drawing.Size(300, 25)
        '
        'cmdFTPMenu
        '
        Me.cmdFTPMenu.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdFTPMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdFTPMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFTPShowSettings, Me.mnuFTPShowFileTransfer})
        Me.cmdFTPMenu.Image = My.Resources.Resources.hamburgerMenu16
        Me.cmdFTPMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFTPMenu.Name = "cmdFTPMenu"
        Me.cmdFTPMenu.Size = New System.Drawing.Size(29, 22)
        Me.cmdFTPMenu.Text = "More Options"
        '
        'mnuFTPShowSettings
        '
        Me.mnuFTPShowSettings.CheckOnClick = True
        Me.mnuFTPShowSettings.Name = "mnuFTPShowSettings"
        Me.mnuFTPShowSettings.Size = New System.Drawing.Size(169, 22)
        Me.mnuFTPShowSettings.Text = "Show Settings"
        '
        'mnuFTPShowFileTransfer
        '
        Me.mnuFTPShowFileTransfer.CheckOnClick = True
        Me.mnuFTPShowFileTransfer.Name = "mnuFTPShowFileTransfer"
        Me.mnuFTPShowFileTransfer.Size = New System.Drawing.Size(169, 22)
        Me.mnuFTPShowFileTransfer.Text = "Show File Transfer"
        '
        'cmdConnect
        '
        Me.cmdConnect.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdConnect.Enabled = False
        Me.cmdConnect.Image = My.Resources.Resources.GreenCircle16
        Me.cmdConnect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdConnect.Name = "cmdConnect"
        Me.cmdConnect.Size = New System.Drawing.Size(72, 22)
        Me.cmdConnect.Text = "Connect"
        Me.cmdConnect.ToolTipText = "Connect to this Server"
        '
        'lsvRemoteFiles
        '
        Me.lsvRemoteFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFileName, Me.colSize, Me.colDate, Me.colPermissions})
        Me.lsvRemoteFiles.FullRowSelect = True
        Me.lsvRemoteFiles.HideSelection = False
        Me.lsvRemoteFiles.Location = New System.Drawing.Point(437, 31)
        Me.lsvRemoteFiles.Name = "lsvRemoteFiles"
        Me.lsvRemoteFiles.Size = New System.Drawing.Size(319, 174)
        Me.lsvRemoteFiles.TabIndex = 30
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
        'cmdDeleteFile
        '
        Me.cmdDeleteFile.Location = New System.Drawing.Point(352, 140)
        Me.cmdDeleteFile.Name = "cmdDeleteFile"
        Me.cmdDeleteFile.Size = New System.Drawing.Size(82, 24)
        Me.cmdDeleteFile.TabIndex = 35
        Me.cmdDeleteFile.Text = "Delete"
        Me.cmdDeleteFile.UseVisualStyleBackColor = True
        '
        'lsvLocalFiles
        '
        Me.lsvLocalFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lsvLocalFiles.FullRowSelect = True
        Me.lsvLocalFiles.HideSelection = False
        Me.lsvLocalFiles.Location = New System.Drawing.Point(15, 31)
        Me.lsvLocalFiles.Name = "lsvLocalFiles"
        Me.lsvLocalFiles.Size = New System.Drawing.Size(332, 174)
        Me.lsvLocalFiles.TabIndex = 27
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
        'txtRemoteDir
        '
        Me.txtRemoteDir.Enabled = False
        Me.txtRemoteDir.Location = New System.Drawing.Point(500, 5)
        Me.txtRemoteDir.Name = "txtRemoteDir"
        Me.txtRemoteDir.Size = New System.Drawing.Size(255, 21)
        Me.txtRemoteDir.TabIndex = 32
        '
        'lblLocalFiles
        '
        Me.lblLocalFiles.AutoSize = True
        Me.lblLocalFiles.Location = New System.Drawing.Point(21, 6)
        Me.lblLocalFiles.Name = "lblLocalFiles"
        Me.lblLocalFiles.Size = New System.Drawing.Size(55, 13)
        Me.lblLocalFiles.TabIndex = 26
        Me.lblLocalFiles.Text = "Local Files"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(433, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Remote Files"
        '
        'txtLocalDir
        '
        Me.txtLocalDir.Location = New System.Drawing.Point(84, 5)
        Me.txtLocalDir.Name = "txtLocalDir"
        Me.txtLocalDir.Size = New System.Drawing.Size(241, 21)
        Me.txtLocalDir.TabIndex = 28
        '
        'cmdUpload
        '
        Me.cmdUpload.Location = New System.Drawing.Point(352, 110)
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.Size = New System.Drawing.Size(82, 24)
        Me.cmdUpload.TabIndex = 34
        Me.cmdUpload.Text = "&Upload >"
        Me.cmdUpload.UseVisualStyleBackColor = True
        '
        'cmdLookupLocalDir
        '
        Me.cmdLookupLocalDir.Location = New System.Drawing.Point(325, 5)
        Me.cmdLookupLocalDir.Name = "cmdLookupLocalDir"
        Me.cmdLookupLocalDir.Size = New System.Drawing.Size(24, 20)
        Me.cmdLookupLocalDir.TabIndex = 29
        Me.cmdLookupLocalDir.Text = "..."
        Me.cmdLookupLocalDir.UseVisualStyleBackColor = True
        '
        'cmdDownload
        '
        Me.cmdDownload.Location = New System.Drawing.Point(352, 80)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.Size = New System.Drawing.Size(82, 24)
        Me.cmdDownload.TabIndex = 33
        Me.cmdDownload.Text = "< &Download"
        Me.cmdDownload.UseVisualStyleBackColor = True
        '
        'imgFiles
        '
        Me.imgFiles.ImageStream = CType(resources.GetObject("imgFiles.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFiles.TransparentColor = System.Drawing.Color.Transparent
        Me.imgFiles.Images.SetKeyName(0, "File.png")
        Me.imgFiles.Images.SetKeyName(1, "Folder.png")
        Me.imgFiles.Images.SetKeyName(2, "Symlink.png")
        '
        'frmMain2
        '
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1521, 1112)
        Me.Controls.Add(Me.flyPanelInterop)
        Me.Controls.Add(Me.StatusCurrent)
        Me.Controls.Add(Me.ribbonMain)
        Me.IconOptions.Image = My.Resources.Resources.Phoenix
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "frmMain2"
        Me.Ribbon = Me.ribbonMain
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.ribbonMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popMenuPhoenix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMenuStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mdiTabManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusCurrent.ResumeLayout(False)
        Me.StatusCurrent.PerformLayout()
        CType(Me.flyPanelInterop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flyPanelInterop.ResumeLayout(False)
        CType(Me.flyControlInterop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flyControlInterop.ResumeLayout(False)
        CType(Me.splitFTPManualMode.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFTPManualMode.Panel1.ResumeLayout(False)
        Me.splitFTPManualMode.Panel1.PerformLayout()
        CType(Me.splitFTPManualMode.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFTPManualMode.Panel2.ResumeLayout(False)
        Me.splitFTPManualMode.Panel2.PerformLayout()
        CType(Me.splitFTPManualMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFTPManualMode.ResumeLayout(False)
        CType(Me.splitFTPSettings.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFTPSettings.Panel1.ResumeLayout(False)
        CType(Me.splitFTPSettings.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFTPSettings.Panel2.ResumeLayout(False)
        CType(Me.splitFTPSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFTPSettings.ResumeLayout(False)
        CType(Me.layoutControlFTPServerSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layoutControlFTPServerSettings.ResumeLayout(False)
        CType(Me.txtFTPAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFTPKeyExchange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFTPType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFTPKeyFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPKeyExchange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFTPKeyFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolStripManualMode.ResumeLayout(False)
        Me.toolStripManualMode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
