Partial Class frmTransactionCodes
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject37 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject38 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject39 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject40 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.layoutControlTransactionCode = New DevExpress.XtraLayout.LayoutControl()
        Me.lupQCODE = New DevExpress.XtraEditors.LookUpEdit()
        Me.splitFeeSchedule = New System.Windows.Forms.SplitContainer()
        Me.flxFeeSchedules = New System.Windows.Forms.DataGridView()
        Me.colUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFSUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFeeSchedule = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateRange = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRevenueCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCPT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colM1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colM2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colM3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colM4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExpected = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCharge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCopay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPOS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LayoutControlFeeScheduleDetails = New DevExpress.XtraLayout.LayoutControl()
        Me.lupFeeScheduleEffectiveDate = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupFeeScheduleName = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupFeeSchedulePOS = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtFeeScheduleRevenueCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtFeeScheduleCPT = New DevExpress.XtraEditors.TextEdit()
        Me.txtFeeScheduleM1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtFeeScheduleM2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtFeeScheduleM3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtFeeScheduleM4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtFeeScheduleExpected = New DevExpress.XtraEditors.TextEdit()
        Me.txtFeeScheduleCharge = New DevExpress.XtraEditors.TextEdit()
        Me.cmdFSDCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdFSDOK = New DevExpress.XtraEditors.SimpleButton()
        Me.txtFeeScheduleCoPay = New DevExpress.XtraEditors.TextEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciFeeScheduleM1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleM3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeSchedulePOS = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleM2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleM4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleCharge = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleCPT = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleEffectiveDates = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleExpected = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleRevenueCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleCoPay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.cpeApptBack = New DevExpress.XtraEditors.ColorPickEdit()
        Me.lupWarningCode = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupPOS = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtDescription = New DevExpress.XtraEditors.TextEdit()
        Me.lupCodeCat1 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lupCodeCat2 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lupCodeCat3 = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.chkInactive = New DevExpress.XtraEditors.CheckEdit()
        Me.cboCodeType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboPaymentType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckSendClia = New DevExpress.XtraEditors.CheckEdit()
        Me.txtDefaultCPT = New DevExpress.XtraEditors.TextEdit()
        Me.txtDefaultCharge = New DevExpress.XtraEditors.TextEdit()
        Me.ckTaxable = New DevExpress.XtraEditors.CheckEdit()
        Me.ckChargePatientOnly = New DevExpress.XtraEditors.CheckEdit()
        Me.cboAutoRecallUnits = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckAutoRecall = New DevExpress.XtraEditors.CheckEdit()
        Me.txtRetailPrice = New DevExpress.XtraEditors.TextEdit()
        Me.txtWholesalePrice = New DevExpress.XtraEditors.TextEdit()
        Me.txtQOH = New DevExpress.XtraEditors.TextEdit()
        Me.txtReorderPoint = New DevExpress.XtraEditors.TextEdit()
        Me.ckWarnReorder = New DevExpress.XtraEditors.CheckEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.spinAutoRecallCount = New DevExpress.XtraEditors.SpinEdit()
        Me.ckSendDescription = New DevExpress.XtraEditors.CheckEdit()
        Me.txtNDC = New DevExpress.XtraEditors.TextEdit()
        Me.txtNDCUnits = New DevExpress.XtraEditors.TextEdit()
        Me.cboNDCUnitType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.spinApptHours = New DevExpress.XtraEditors.SpinEdit()
        Me.spinApptMinutes = New DevExpress.XtraEditors.SpinEdit()
        Me.txtRevenueCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtExpected = New DevExpress.XtraEditors.TextEdit()
        Me.txtAverageReimbursement = New DevExpress.XtraEditors.TextEdit()
        Me.ckIncludeOnCMS = New DevExpress.XtraEditors.CheckEdit()
        Me.ckIncludeOnUB04 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtM1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtM2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtM3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtM4 = New DevExpress.XtraEditors.TextEdit()
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdLayout = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenuLayout = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.cmdCustomizeLayout = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdSaveLayout = New DevExpress.XtraBars.BarButtonItem()
        Me.cmdLoadLayout = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManagerLayout = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lcgInsurance = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgCategories = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciFeeScheduleType1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleType2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFeeScheduleType3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgAppointments = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgApptDefaults = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciApptBack = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciApptHours = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDurationHoursAnd = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lciApptMinutes = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDurationMinutes = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lcgAutoRecall = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciAutoRecall = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAutoRecallCount = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAutoRecallUnits = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgInventory = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciRetailPrice = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciQOH = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWholeSalePrice = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciReorder = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWarnReorder = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgFeeSchedules = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSplitFeeSchedules = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgCodeOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSendDescription = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSendClia = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTaxable = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRVU = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciChargePatientOnly = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgKeyFields = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciInsuranceName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInactive = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultCharge = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCodeType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPaymentType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPOS = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultCPT = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciAdd = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDelete = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSave = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLayout = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgDefaults = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciNDCUnits = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNDCUnitType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAverageReimbursement = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciM1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciM2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciM3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciM4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNDC = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRevenueCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExpected = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWarningCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciQCode = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.layoutControlTransactionCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutControlTransactionCode.SuspendLayout()
        CType(Me.lupQCODE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitFeeSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitFeeSchedule.Panel1.SuspendLayout()
        Me.splitFeeSchedule.Panel2.SuspendLayout()
        Me.splitFeeSchedule.SuspendLayout()
        CType(Me.flxFeeSchedules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlFeeScheduleDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlFeeScheduleDetails.SuspendLayout()
        CType(Me.lupFeeScheduleEffectiveDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupFeeScheduleName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupFeeSchedulePOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeeScheduleRevenueCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeeScheduleCPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeeScheduleM1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeeScheduleM2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeeScheduleM3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeeScheduleM4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeeScheduleExpected.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeeScheduleCharge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeeScheduleCoPay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeSchedulePOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleCPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleEffectiveDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleExpected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleRevenueCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleCoPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cpeApptBack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupWarningCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupPOS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupCodeCat1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupCodeCat2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupCodeCat3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCodeType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPaymentType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSendClia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefaultCPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefaultCharge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTaxable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckChargePatientOnly.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAutoRecallUnits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAutoRecall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRetailPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWholesalePrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQOH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReorderPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckWarnReorder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinAutoRecallCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSendDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNDC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNDCUnits.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNDCUnitType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinApptHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinApptMinutes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevenueCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpected.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAverageReimbursement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckIncludeOnCMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckIncludeOnUB04.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtM1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtM2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtM3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtM4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManagerLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgInsurance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleType1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFeeScheduleType3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAppointments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgApptDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciApptBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciApptHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDurationHoursAnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciApptMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDurationMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAutoRecall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAutoRecall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAutoRecallCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAutoRecallUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRetailPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQOH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWholeSalePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWarnReorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFeeSchedules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSplitFeeSchedules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCodeOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSendDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSendClia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTaxable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRVU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciChargePatientOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgKeyFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInsuranceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCodeType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPaymentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultCPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNDCUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNDCUnitType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAverageReimbursement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNDC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRevenueCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExpected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWarningCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'layoutControlTransactionCode
        Me.layoutControlTransactionCode.Controls.Add(Me.lupQCODE)
        Me.layoutControlTransactionCode.Controls.Add(Me.splitFeeSchedule)
        Me.layoutControlTransactionCode.Controls.Add(Me.cpeApptBack)
        Me.layoutControlTransactionCode.Controls.Add(Me.lupWarningCode)
        Me.layoutControlTransactionCode.Controls.Add(Me.lupPOS)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtDescription)
        Me.layoutControlTransactionCode.Controls.Add(Me.lupCodeCat1)
        Me.layoutControlTransactionCode.Controls.Add(Me.lupCodeCat2)
        Me.layoutControlTransactionCode.Controls.Add(Me.lupCodeCat3)
        Me.layoutControlTransactionCode.Controls.Add(Me.chkInactive)
        Me.layoutControlTransactionCode.Controls.Add(Me.cboCodeType)
        Me.layoutControlTransactionCode.Controls.Add(Me.cboPaymentType)
        Me.layoutControlTransactionCode.Controls.Add(Me.ckSendClia)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtDefaultCPT)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtDefaultCharge)
        Me.layoutControlTransactionCode.Controls.Add(Me.ckTaxable)
        Me.layoutControlTransactionCode.Controls.Add(Me.ckChargePatientOnly)
        Me.layoutControlTransactionCode.Controls.Add(Me.cboAutoRecallUnits)
        Me.layoutControlTransactionCode.Controls.Add(Me.ckAutoRecall)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtRetailPrice)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtWholesalePrice)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtQOH)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtReorderPoint)
        Me.layoutControlTransactionCode.Controls.Add(Me.ckWarnReorder)
        Me.layoutControlTransactionCode.Controls.Add(Me.TextEdit1)
        Me.layoutControlTransactionCode.Controls.Add(Me.spinAutoRecallCount)
        Me.layoutControlTransactionCode.Controls.Add(Me.ckSendDescription)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtNDC)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtNDCUnits)
        Me.layoutControlTransactionCode.Controls.Add(Me.cboNDCUnitType)
        Me.layoutControlTransactionCode.Controls.Add(Me.spinApptHours)
        Me.layoutControlTransactionCode.Controls.Add(Me.spinApptMinutes)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtRevenueCode)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtExpected)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtAverageReimbursement)
        Me.layoutControlTransactionCode.Controls.Add(Me.ckIncludeOnCMS)
        Me.layoutControlTransactionCode.Controls.Add(Me.ckIncludeOnUB04)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtM1)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtM2)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtM3)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtM4)
        Me.layoutControlTransactionCode.Controls.Add(Me.cmdDelete)
        Me.layoutControlTransactionCode.Controls.Add(Me.cmdAdd)
        Me.layoutControlTransactionCode.Controls.Add(Me.cmdSave)
        Me.layoutControlTransactionCode.Controls.Add(Me.cmdLayout)
        Me.layoutControlTransactionCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutControlTransactionCode.Location = New System.Drawing.Point(0, 0)
        Me.layoutControlTransactionCode.Name = "layoutControlTransactionCode"
        Me.layoutControlTransactionCode.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1282, 649, 650, 400))
        Me.layoutControlTransactionCode.Root = Me.lcgInsurance
        Me.layoutControlTransactionCode.Size = New System.Drawing.Size(969, 966)
        Me.layoutControlTransactionCode.TabIndex = 2
        Me.layoutControlTransactionCode.Text = "LayoutControl1"
        'lupQCODE
        Me.lupQCODE.EnterMoveNextControl = True
        Me.lupQCODE.Location = New System.Drawing.Point(141, 12)
        Me.lupQCODE.MaximumSize = New System.Drawing.Size(0, 240)
        Me.lupQCODE.Name = "lupQCODE"
        Me.lupQCODE.Properties.AllowButtonNavigation = DevExpress.Utils.DefaultBoolean.[False]
        Me.lupQCODE.Properties.AllowMouseWheel = False
        Me.lupQCODE.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions5.Image = My.Resources.Resources.Previous16
        EditorButtonImageOptions6.Image = My.Resources.Resources.First16
        EditorButtonImageOptions8.Image = My.Resources.Resources.Next16
        EditorButtonImageOptions9.Image = My.Resources.Resources.Last16
        Me.lupQCODE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", "Previous", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", "First", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", "Lookup", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", "Next", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", "Last", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.lupQCODE.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lupQCODE.Properties.NullText = ""
        Me.lupQCODE.Properties.PopupFormMinSize = New System.Drawing.Size(400, 0)
        Me.lupQCODE.Properties.PopupWidth = 400
        Me.lupQCODE.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupQCODE.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQCODE.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupQCODE.Size = New System.Drawing.Size(260, 22)
        Me.lupQCODE.StyleController = Me.layoutControlTransactionCode
        Me.lupQCODE.TabIndex = 92
        'splitFeeSchedule
        Me.splitFeeSchedule.Location = New System.Drawing.Point(24, 692)
        Me.splitFeeSchedule.Name = "splitFeeSchedule"
        'splitFeeSchedule.Panel1
        Me.splitFeeSchedule.Panel1.Controls.Add(Me.flxFeeSchedules)
        'splitFeeSchedule.Panel2
        Me.splitFeeSchedule.Panel2.Controls.Add(Me.LayoutControlFeeScheduleDetails)
        Me.splitFeeSchedule.Size = New System.Drawing.Size(921, 250)
        Me.splitFeeSchedule.SplitterDistance = 538
        Me.splitFeeSchedule.TabIndex = 74
        'flxFeeSchedules
        Me.flxFeeSchedules.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxFeeSchedules.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUID, Me.colFSUID, Me.colDateUID, Me.colFeeSchedule, Me.colDateRange, Me.colRevenueCode, Me.colCPT, Me.colM1, Me.colM2, Me.colM3, Me.colM4, Me.colExpected, Me.colCharge, Me.colCopay, Me.colPOS})
        Me.flxFeeSchedules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxFeeSchedules.Location = New System.Drawing.Point(0, 0)
        Me.flxFeeSchedules.Name = "flxFeeSchedules"
        Me.flxFeeSchedules.RowHeadersWidth = 20
        Me.flxFeeSchedules.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxFeeSchedules.Size = New System.Drawing.Size(538, 250)
        Me.flxFeeSchedules.TabIndex = 55
        'colUID
        Me.colUID.HeaderText = "UID"
        Me.colUID.Name = "colUID"
        Me.colUID.Visible = False
        'colFSUID
        Me.colFSUID.HeaderText = "FSUID"
        Me.colFSUID.Name = "colFSUID"
        Me.colFSUID.Visible = False
        'colDateUID
        Me.colDateUID.HeaderText = "Date UID"
        Me.colDateUID.Name = "colDateUID"
        Me.colDateUID.Visible = False
        'colFeeSchedule
        Me.colFeeSchedule.HeaderText = "Fee Schedule"
        Me.colFeeSchedule.Name = "colFeeSchedule"
        'colDateRange
        Me.colDateRange.HeaderText = "Date Range"
        Me.colDateRange.Name = "colDateRange"
        Me.colDateRange.ReadOnly = True
        Me.colDateRange.Width = 150
        'colRevenueCode
        Me.colRevenueCode.HeaderText = "Revenue Code"
        Me.colRevenueCode.Name = "colRevenueCode"
        Me.colRevenueCode.ReadOnly = True
        Me.colRevenueCode.Width = 120
        'colCPT
        Me.colCPT.HeaderText = "CPT"
        Me.colCPT.Name = "colCPT"
        'colM1
        Me.colM1.HeaderText = "M1"
        Me.colM1.Name = "colM1"
        Me.colM1.Width = 50
        'colM2
        Me.colM2.HeaderText = "M2"
        Me.colM2.Name = "colM2"
        Me.colM2.Width = 50
        'colM3
        Me.colM3.HeaderText = "M3"
        Me.colM3.Name = "colM3"
        Me.colM3.Width = 50
        'colM4
        Me.colM4.HeaderText = "M4"
        Me.colM4.Name = "colM4"
        Me.colM4.Width = 50
        'colExpected
        Me.colExpected.HeaderText = "Expected"
        Me.colExpected.Name = "colExpected"
        'colCharge
        Me.colCharge.HeaderText = "Charge"
        Me.colCharge.Name = "colCharge"
        'colCopay
        Me.colCopay.HeaderText = "Co-Pay"
        Me.colCopay.Name = "colCopay"
        'colPOS
        Me.colPOS.HeaderText = "POS"
        Me.colPOS.Name = "colPOS"
        'LayoutControlFeeScheduleDetails
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.lupFeeScheduleEffectiveDate)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.lupFeeScheduleName)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.lupFeeSchedulePOS)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtFeeScheduleRevenueCode)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtFeeScheduleCPT)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtFeeScheduleM1)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtFeeScheduleM2)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtFeeScheduleM3)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtFeeScheduleM4)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtFeeScheduleExpected)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtFeeScheduleCharge)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.cmdFSDCancel)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.cmdFSDOK)
        Me.LayoutControlFeeScheduleDetails.Controls.Add(Me.txtFeeScheduleCoPay)
        Me.LayoutControlFeeScheduleDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlFeeScheduleDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlFeeScheduleDetails.Name = "LayoutControlFeeScheduleDetails"
        Me.LayoutControlFeeScheduleDetails.Root = Me.Root
        Me.LayoutControlFeeScheduleDetails.Size = New System.Drawing.Size(379, 250)
        Me.LayoutControlFeeScheduleDetails.TabIndex = 0
        Me.LayoutControlFeeScheduleDetails.Text = "LayoutControl1"
        'lupFeeScheduleEffectiveDate
        Me.lupFeeScheduleEffectiveDate.Location = New System.Drawing.Point(120, 36)
        Me.lupFeeScheduleEffectiveDate.Name = "lupFeeScheduleEffectiveDate"
        Me.lupFeeScheduleEffectiveDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupFeeScheduleEffectiveDate.Properties.NullText = ""
        Me.lupFeeScheduleEffectiveDate.Size = New System.Drawing.Size(247, 20)
        Me.lupFeeScheduleEffectiveDate.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.lupFeeScheduleEffectiveDate.TabIndex = 16
        'lupFeeScheduleName
        Me.lupFeeScheduleName.Location = New System.Drawing.Point(120, 12)
        Me.lupFeeScheduleName.Name = "lupFeeScheduleName"
        Me.lupFeeScheduleName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupFeeScheduleName.Properties.NullText = ""
        Me.lupFeeScheduleName.Size = New System.Drawing.Size(247, 20)
        Me.lupFeeScheduleName.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.lupFeeScheduleName.TabIndex = 15
        'lupFeeSchedulePOS
        Me.lupFeeSchedulePOS.Location = New System.Drawing.Point(120, 156)
        Me.lupFeeSchedulePOS.Name = "lupFeeSchedulePOS"
        Me.lupFeeSchedulePOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupFeeSchedulePOS.Properties.NullText = ""
        Me.lupFeeSchedulePOS.Size = New System.Drawing.Size(77, 20)
        Me.lupFeeSchedulePOS.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.lupFeeSchedulePOS.TabIndex = 12
        'txtFeeScheduleRevenueCode
        Me.txtFeeScheduleRevenueCode.Location = New System.Drawing.Point(309, 60)
        Me.txtFeeScheduleRevenueCode.Name = "txtFeeScheduleRevenueCode"
        Me.txtFeeScheduleRevenueCode.Size = New System.Drawing.Size(58, 20)
        Me.txtFeeScheduleRevenueCode.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleRevenueCode.TabIndex = 4
        'txtFeeScheduleCPT
        Me.txtFeeScheduleCPT.Location = New System.Drawing.Point(120, 60)
        Me.txtFeeScheduleCPT.Name = "txtFeeScheduleCPT"
        Me.txtFeeScheduleCPT.Size = New System.Drawing.Size(77, 20)
        Me.txtFeeScheduleCPT.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleCPT.TabIndex = 5
        'txtFeeScheduleM1
        Me.txtFeeScheduleM1.Location = New System.Drawing.Point(120, 84)
        Me.txtFeeScheduleM1.Name = "txtFeeScheduleM1"
        Me.txtFeeScheduleM1.Size = New System.Drawing.Size(77, 20)
        Me.txtFeeScheduleM1.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleM1.TabIndex = 6
        'txtFeeScheduleM2
        Me.txtFeeScheduleM2.Location = New System.Drawing.Point(309, 84)
        Me.txtFeeScheduleM2.Name = "txtFeeScheduleM2"
        Me.txtFeeScheduleM2.Size = New System.Drawing.Size(58, 20)
        Me.txtFeeScheduleM2.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleM2.TabIndex = 7
        'txtFeeScheduleM3
        Me.txtFeeScheduleM3.Location = New System.Drawing.Point(120, 108)
        Me.txtFeeScheduleM3.Name = "txtFeeScheduleM3"
        Me.txtFeeScheduleM3.Size = New System.Drawing.Size(77, 20)
        Me.txtFeeScheduleM3.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleM3.TabIndex = 8
        'txtFeeScheduleM4
        Me.txtFeeScheduleM4.Location = New System.Drawing.Point(309, 108)
        Me.txtFeeScheduleM4.Name = "txtFeeScheduleM4"
        Me.txtFeeScheduleM4.Size = New System.Drawing.Size(58, 20)
        Me.txtFeeScheduleM4.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleM4.TabIndex = 9
        'txtFeeScheduleExpected
        Me.txtFeeScheduleExpected.Location = New System.Drawing.Point(309, 132)
        Me.txtFeeScheduleExpected.Name = "txtFeeScheduleExpected"
        Me.txtFeeScheduleExpected.Size = New System.Drawing.Size(58, 20)
        Me.txtFeeScheduleExpected.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleExpected.TabIndex = 10
        'txtFeeScheduleCharge
        Me.txtFeeScheduleCharge.Location = New System.Drawing.Point(120, 132)
        Me.txtFeeScheduleCharge.Name = "txtFeeScheduleCharge"
        Me.txtFeeScheduleCharge.Size = New System.Drawing.Size(77, 20)
        Me.txtFeeScheduleCharge.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleCharge.TabIndex = 11
        'cmdFSDCancel
        Me.cmdFSDCancel.Location = New System.Drawing.Point(12, 180)
        Me.cmdFSDCancel.Name = "cmdFSDCancel"
        Me.cmdFSDCancel.Size = New System.Drawing.Size(185, 22)
        Me.cmdFSDCancel.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.cmdFSDCancel.TabIndex = 13
        Me.cmdFSDCancel.Text = "Cancel"
        'cmdFSDOK
        Me.cmdFSDOK.Location = New System.Drawing.Point(201, 180)
        Me.cmdFSDOK.Name = "cmdFSDOK"
        Me.cmdFSDOK.Size = New System.Drawing.Size(166, 22)
        Me.cmdFSDOK.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.cmdFSDOK.TabIndex = 14
        Me.cmdFSDOK.Text = "OK"
        'txtFeeScheduleCoPay
        Me.txtFeeScheduleCoPay.Location = New System.Drawing.Point(309, 156)
        Me.txtFeeScheduleCoPay.Name = "txtFeeScheduleCoPay"
        Me.txtFeeScheduleCoPay.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtFeeScheduleCoPay.Properties.MaskSettings.Set("mask", "c")
        Me.txtFeeScheduleCoPay.Properties.UseMaskAsDisplayFormat = True
        Me.txtFeeScheduleCoPay.Size = New System.Drawing.Size(58, 20)
        Me.txtFeeScheduleCoPay.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleCoPay.TabIndex = 17
        'Root
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFeeScheduleM1, Me.lciFeeScheduleM3, Me.lciFeeSchedulePOS, Me.LayoutControlItem1, Me.lciFeeScheduleM2, Me.lciFeeScheduleM4, Me.lciFeeScheduleCharge, Me.LayoutControlItem2, Me.lciFeeScheduleCPT, Me.lciFeeScheduleName, Me.lciFeeScheduleEffectiveDates, Me.lciFeeScheduleExpected, Me.lciFeeScheduleRevenueCode, Me.lciFeeScheduleCoPay})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(379, 250)
        Me.Root.TextVisible = False
        'lciFeeScheduleM1
        Me.lciFeeScheduleM1.Control = Me.txtFeeScheduleM1
        Me.lciFeeScheduleM1.Location = New System.Drawing.Point(0, 72)
        Me.lciFeeScheduleM1.Name = "lciFeeScheduleM1"
        Me.lciFeeScheduleM1.Size = New System.Drawing.Size(189, 24)
        Me.lciFeeScheduleM1.Text = "Modifier 1"
        Me.lciFeeScheduleM1.TextSize = New System.Drawing.Size(104, 13)
        'lciFeeScheduleM3
        Me.lciFeeScheduleM3.Control = Me.txtFeeScheduleM3
        Me.lciFeeScheduleM3.Location = New System.Drawing.Point(0, 96)
        Me.lciFeeScheduleM3.Name = "lciFeeScheduleM3"
        Me.lciFeeScheduleM3.Size = New System.Drawing.Size(189, 24)
        Me.lciFeeScheduleM3.Text = "Modifier 3"
        Me.lciFeeScheduleM3.TextSize = New System.Drawing.Size(104, 13)
        'lciFeeSchedulePOS
        Me.lciFeeSchedulePOS.Control = Me.lupFeeSchedulePOS
        Me.lciFeeSchedulePOS.Location = New System.Drawing.Point(0, 144)
        Me.lciFeeSchedulePOS.Name = "lciFeeSchedulePOS"
        Me.lciFeeSchedulePOS.Size = New System.Drawing.Size(189, 24)
        Me.lciFeeSchedulePOS.Text = "Place of Service Code"
        Me.lciFeeSchedulePOS.TextSize = New System.Drawing.Size(104, 13)
        'LayoutControlItem1
        Me.LayoutControlItem1.Control = Me.cmdFSDCancel
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 168)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(189, 62)
        Me.LayoutControlItem1.TextVisible = False
        'lciFeeScheduleM2
        Me.lciFeeScheduleM2.Control = Me.txtFeeScheduleM2
        Me.lciFeeScheduleM2.Location = New System.Drawing.Point(189, 72)
        Me.lciFeeScheduleM2.Name = "lciFeeScheduleM2"
        Me.lciFeeScheduleM2.Size = New System.Drawing.Size(170, 24)
        Me.lciFeeScheduleM2.Text = "Modifier 2"
        Me.lciFeeScheduleM2.TextSize = New System.Drawing.Size(104, 13)
        'lciFeeScheduleM4
        Me.lciFeeScheduleM4.Control = Me.txtFeeScheduleM4
        Me.lciFeeScheduleM4.Location = New System.Drawing.Point(189, 96)
        Me.lciFeeScheduleM4.Name = "lciFeeScheduleM4"
        Me.lciFeeScheduleM4.Size = New System.Drawing.Size(170, 24)
        Me.lciFeeScheduleM4.Text = "Modifier 4"
        Me.lciFeeScheduleM4.TextSize = New System.Drawing.Size(104, 13)
        'lciFeeScheduleCharge
        Me.lciFeeScheduleCharge.Control = Me.txtFeeScheduleCharge
        Me.lciFeeScheduleCharge.Location = New System.Drawing.Point(0, 120)
        Me.lciFeeScheduleCharge.Name = "lciFeeScheduleCharge"
        Me.lciFeeScheduleCharge.Size = New System.Drawing.Size(189, 24)
        Me.lciFeeScheduleCharge.Text = "Charge Amount"
        Me.lciFeeScheduleCharge.TextSize = New System.Drawing.Size(104, 13)
        'LayoutControlItem2
        Me.LayoutControlItem2.Control = Me.cmdFSDOK
        Me.LayoutControlItem2.Location = New System.Drawing.Point(189, 168)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(170, 62)
        Me.LayoutControlItem2.TextVisible = False
        'lciFeeScheduleCPT
        Me.lciFeeScheduleCPT.Control = Me.txtFeeScheduleCPT
        Me.lciFeeScheduleCPT.Location = New System.Drawing.Point(0, 48)
        Me.lciFeeScheduleCPT.Name = "lciFeeScheduleCPT"
        Me.lciFeeScheduleCPT.Size = New System.Drawing.Size(189, 24)
        Me.lciFeeScheduleCPT.Text = "CPT"
        Me.lciFeeScheduleCPT.TextSize = New System.Drawing.Size(104, 13)
        'lciFeeScheduleName
        Me.lciFeeScheduleName.Control = Me.lupFeeScheduleName
        Me.lciFeeScheduleName.Location = New System.Drawing.Point(0, 0)
        Me.lciFeeScheduleName.Name = "lciFeeScheduleName"
        Me.lciFeeScheduleName.Size = New System.Drawing.Size(359, 24)
        Me.lciFeeScheduleName.Text = "Fee Schedule"
        Me.lciFeeScheduleName.TextSize = New System.Drawing.Size(104, 13)
        'lciFeeScheduleEffectiveDates
        Me.lciFeeScheduleEffectiveDates.Control = Me.lupFeeScheduleEffectiveDate
        Me.lciFeeScheduleEffectiveDates.Location = New System.Drawing.Point(0, 24)
        Me.lciFeeScheduleEffectiveDates.Name = "lciFeeScheduleEffectiveDates"
        Me.lciFeeScheduleEffectiveDates.Size = New System.Drawing.Size(359, 24)
        Me.lciFeeScheduleEffectiveDates.Text = "Effective Dates"
        Me.lciFeeScheduleEffectiveDates.TextSize = New System.Drawing.Size(104, 13)
        'lciFeeScheduleExpected
        Me.lciFeeScheduleExpected.Control = Me.txtFeeScheduleExpected
        Me.lciFeeScheduleExpected.Location = New System.Drawing.Point(189, 120)
        Me.lciFeeScheduleExpected.Name = "lciFeeScheduleExpected"
        Me.lciFeeScheduleExpected.Size = New System.Drawing.Size(170, 24)
        Me.lciFeeScheduleExpected.Text = "Expected Amount"
        Me.lciFeeScheduleExpected.TextSize = New System.Drawing.Size(104, 13)
        'lciFeeScheduleRevenueCode
        Me.lciFeeScheduleRevenueCode.Control = Me.txtFeeScheduleRevenueCode
        Me.lciFeeScheduleRevenueCode.Location = New System.Drawing.Point(189, 48)
        Me.lciFeeScheduleRevenueCode.Name = "lciFeeScheduleRevenueCode"
        Me.lciFeeScheduleRevenueCode.Size = New System.Drawing.Size(170, 24)
        Me.lciFeeScheduleRevenueCode.Text = "Revenue Code"
        Me.lciFeeScheduleRevenueCode.TextSize = New System.Drawing.Size(104, 13)
        'lciFeeScheduleCoPay
        Me.lciFeeScheduleCoPay.Control = Me.txtFeeScheduleCoPay
        Me.lciFeeScheduleCoPay.Location = New System.Drawing.Point(189, 144)
        Me.lciFeeScheduleCoPay.Name = "lciFeeScheduleCoPay"
        Me.lciFeeScheduleCoPay.Size = New System.Drawing.Size(170, 24)
        Me.lciFeeScheduleCoPay.Text = "Co-Pay"
        Me.lciFeeScheduleCoPay.TextSize = New System.Drawing.Size(104, 13)
        'cpeApptBack
        Me.cpeApptBack.EditValue = System.Drawing.Color.Empty
        Me.cpeApptBack.EnterMoveNextControl = True
        Me.cpeApptBack.Location = New System.Drawing.Point(165, 494)
        Me.cpeApptBack.Name = "cpeApptBack"
        Me.cpeApptBack.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.cpeApptBack.Properties.AutomaticColorButtonCaption = "Default"
        Me.cpeApptBack.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cpeApptBack.Properties.NullColor = System.Drawing.SystemColors.Control
        Me.cpeApptBack.Properties.ShowSystemColors = False
        Me.cpeApptBack.Size = New System.Drawing.Size(273, 20)
        Me.cpeApptBack.StyleController = Me.layoutControlTransactionCode
        Me.cpeApptBack.TabIndex = 64
        'lupWarningCode
        Me.lupWarningCode.EnterMoveNextControl = True
        Me.lupWarningCode.Location = New System.Drawing.Point(577, 162)
        Me.lupWarningCode.Name = "lupWarningCode"
        Me.lupWarningCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupWarningCode.Properties.NullText = ""
        Me.lupWarningCode.Size = New System.Drawing.Size(368, 20)
        Me.lupWarningCode.StyleController = Me.layoutControlTransactionCode
        Me.lupWarningCode.TabIndex = 59
        'lupPOS
        Me.lupPOS.EditValue = ""
        Me.lupPOS.EnterMoveNextControl = True
        Me.lupPOS.Location = New System.Drawing.Point(750, 70)
        Me.lupPOS.Name = "lupPOS"
        Me.lupPOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPOS.Properties.NullText = ""
        Me.lupPOS.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupPOS.Size = New System.Drawing.Size(126, 20)
        Me.lupPOS.StyleController = Me.layoutControlTransactionCode
        Me.lupPOS.TabIndex = 44
        'txtDescription
        Me.txtDescription.EnterMoveNextControl = True
        Me.txtDescription.Location = New System.Drawing.Point(153, 70)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(200, 20)
        Me.txtDescription.StyleController = Me.layoutControlTransactionCode
        Me.txtDescription.TabIndex = 4
        'lupCodeCat1
        Me.lupCodeCat1.EnterMoveNextControl = True
        Me.lupCodeCat1.Location = New System.Drawing.Point(153, 394)
        Me.lupCodeCat1.Name = "lupCodeCat1"
        Me.lupCodeCat1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCodeCat1.Properties.NullText = ""
        Me.lupCodeCat1.Properties.PopupView = Me.SearchLookUpEdit1View1
        Me.lupCodeCat1.Size = New System.Drawing.Size(151, 20)
        Me.lupCodeCat1.StyleController = Me.layoutControlTransactionCode
        Me.lupCodeCat1.TabIndex = 14
        'SearchLookUpEdit1View1
        Me.SearchLookUpEdit1View1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View1.Name = "SearchLookUpEdit1View1"
        Me.SearchLookUpEdit1View1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View1.OptionsView.ShowGroupPanel = False
        'lupCodeCat2
        Me.lupCodeCat2.EnterMoveNextControl = True
        Me.lupCodeCat2.Location = New System.Drawing.Point(437, 394)
        Me.lupCodeCat2.Name = "lupCodeCat2"
        Me.lupCodeCat2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCodeCat2.Properties.NullText = ""
        Me.lupCodeCat2.Properties.PopupView = Me.SearchLookUpEdit1View2
        Me.lupCodeCat2.Size = New System.Drawing.Size(156, 20)
        Me.lupCodeCat2.StyleController = Me.layoutControlTransactionCode
        Me.lupCodeCat2.TabIndex = 14
        'SearchLookUpEdit1View2
        Me.SearchLookUpEdit1View2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View2.Name = "SearchLookUpEdit1View2"
        Me.SearchLookUpEdit1View2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View2.OptionsView.ShowGroupPanel = False
        'lupCodeCat3
        Me.lupCodeCat3.EnterMoveNextControl = True
        Me.lupCodeCat3.Location = New System.Drawing.Point(726, 394)
        Me.lupCodeCat3.Name = "lupCodeCat3"
        Me.lupCodeCat3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCodeCat3.Properties.NullText = ""
        Me.lupCodeCat3.Properties.PopupView = Me.SearchLookUpEdit1View3
        Me.lupCodeCat3.Size = New System.Drawing.Size(219, 20)
        Me.lupCodeCat3.StyleController = Me.layoutControlTransactionCode
        Me.lupCodeCat3.TabIndex = 14
        'SearchLookUpEdit1View3
        Me.SearchLookUpEdit1View3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View3.Name = "SearchLookUpEdit1View3"
        Me.SearchLookUpEdit1View3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View3.OptionsView.ShowGroupPanel = False
        'chkInactive
        Me.chkInactive.EnterMoveNextControl = True
        Me.chkInactive.Location = New System.Drawing.Point(880, 70)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive"
        Me.chkInactive.Size = New System.Drawing.Size(65, 20)
        Me.chkInactive.StyleController = Me.layoutControlTransactionCode
        Me.chkInactive.TabIndex = 18
        'cboCodeType
        Me.cboCodeType.EnterMoveNextControl = True
        Me.cboCodeType.Location = New System.Drawing.Point(153, 94)
        Me.cboCodeType.Name = "cboCodeType"
        Me.cboCodeType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCodeType.Properties.Items.AddRange(New Object() {"Procedure Insurance (Charge)", "Primary Insurance Payment (Full)", "Patient Payment", "Adjustment Charge", "Adjustment Credit", "Secondary Insurance Payment (Full)", "Insurance Adjustment", "Tertiary Insurance Payment (Full)", "Partial Primary Insurance Payment", "Partial Secondary Insurance Payment", "Partial Tertiary Insurance Payment", "Insurance Charge Back", "Inventory (CHARGE)", "Refund", "Sales Tax", "Sales Tax Payment", "Note"})
        Me.cboCodeType.Size = New System.Drawing.Size(200, 20)
        Me.cboCodeType.StyleController = Me.layoutControlTransactionCode
        Me.cboCodeType.TabIndex = 34
        'cboPaymentType
        Me.cboPaymentType.EnterMoveNextControl = True
        Me.cboPaymentType.Location = New System.Drawing.Point(750, 94)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPaymentType.Properties.Items.AddRange(New Object() {"Cash", "Check", "Credit Card"})
        Me.cboPaymentType.Size = New System.Drawing.Size(195, 20)
        Me.cboPaymentType.StyleController = Me.layoutControlTransactionCode
        Me.cboPaymentType.TabIndex = 36
        'ckSendClia
        Me.ckSendClia.EnterMoveNextControl = True
        Me.ckSendClia.Location = New System.Drawing.Point(328, 278)
        Me.ckSendClia.Name = "ckSendClia"
        Me.ckSendClia.Properties.Caption = "Send Clia on Claim"
        Me.ckSendClia.Size = New System.Drawing.Size(306, 20)
        Me.ckSendClia.StyleController = Me.layoutControlTransactionCode
        Me.ckSendClia.TabIndex = 37
        'txtDefaultCPT
        Me.txtDefaultCPT.EnterMoveNextControl = True
        Me.txtDefaultCPT.Location = New System.Drawing.Point(486, 94)
        Me.txtDefaultCPT.Name = "txtDefaultCPT"
        Me.txtDefaultCPT.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefaultCPT.Properties.MaxLength = 10
        Me.txtDefaultCPT.Size = New System.Drawing.Size(131, 20)
        Me.txtDefaultCPT.StyleController = Me.layoutControlTransactionCode
        Me.txtDefaultCPT.TabIndex = 39
        'txtDefaultCharge
        Me.txtDefaultCharge.EnterMoveNextControl = True
        Me.txtDefaultCharge.Location = New System.Drawing.Point(486, 70)
        Me.txtDefaultCharge.Name = "txtDefaultCharge"
        Me.txtDefaultCharge.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtDefaultCharge.Properties.MaskSettings.Set("mask", "c")
        Me.txtDefaultCharge.Properties.UseMaskAsDisplayFormat = True
        Me.txtDefaultCharge.Size = New System.Drawing.Size(131, 20)
        Me.txtDefaultCharge.StyleController = Me.layoutControlTransactionCode
        Me.txtDefaultCharge.TabIndex = 40
        'ckTaxable
        Me.ckTaxable.EnterMoveNextControl = True
        Me.ckTaxable.Location = New System.Drawing.Point(24, 302)
        Me.ckTaxable.Name = "ckTaxable"
        Me.ckTaxable.Properties.Caption = "Taxable"
        Me.ckTaxable.Size = New System.Drawing.Size(300, 20)
        Me.ckTaxable.StyleController = Me.layoutControlTransactionCode
        Me.ckTaxable.TabIndex = 41
        'ckChargePatientOnly
        Me.ckChargePatientOnly.EnterMoveNextControl = True
        Me.ckChargePatientOnly.Location = New System.Drawing.Point(328, 302)
        Me.ckChargePatientOnly.Name = "ckChargePatientOnly"
        Me.ckChargePatientOnly.Properties.Caption = "Charge Patient Only"
        Me.ckChargePatientOnly.Size = New System.Drawing.Size(306, 20)
        Me.ckChargePatientOnly.StyleController = Me.layoutControlTransactionCode
        Me.ckChargePatientOnly.TabIndex = 43
        'cboAutoRecallUnits
        Me.cboAutoRecallUnits.EnterMoveNextControl = True
        Me.cboAutoRecallUnits.Location = New System.Drawing.Point(549, 518)
        Me.cboAutoRecallUnits.Name = "cboAutoRecallUnits"
        Me.cboAutoRecallUnits.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAutoRecallUnits.Properties.Items.AddRange(New Object() {"Day(s)", "Week(s)", "Month(s)", "Year(s)"})
        Me.cboAutoRecallUnits.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAutoRecallUnits.Size = New System.Drawing.Size(384, 20)
        Me.cboAutoRecallUnits.StyleController = Me.layoutControlTransactionCode
        Me.cboAutoRecallUnits.TabIndex = 48
        'ckAutoRecall
        Me.ckAutoRecall.EnterMoveNextControl = True
        Me.ckAutoRecall.Location = New System.Drawing.Point(466, 494)
        Me.ckAutoRecall.Name = "ckAutoRecall"
        Me.ckAutoRecall.Properties.Caption = "Automatically schedule recall in "
        Me.ckAutoRecall.Size = New System.Drawing.Size(467, 20)
        Me.ckAutoRecall.StyleController = Me.layoutControlTransactionCode
        Me.ckAutoRecall.TabIndex = 49
        'txtRetailPrice
        Me.txtRetailPrice.EnterMoveNextControl = True
        Me.txtRetailPrice.Location = New System.Drawing.Point(153, 598)
        Me.txtRetailPrice.Name = "txtRetailPrice"
        Me.txtRetailPrice.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtRetailPrice.Properties.MaskSettings.Set("mask", "c")
        Me.txtRetailPrice.Size = New System.Drawing.Size(136, 20)
        Me.txtRetailPrice.StyleController = Me.layoutControlTransactionCode
        Me.txtRetailPrice.TabIndex = 50
        'txtWholesalePrice
        Me.txtWholesalePrice.EnterMoveNextControl = True
        Me.txtWholesalePrice.Location = New System.Drawing.Point(422, 598)
        Me.txtWholesalePrice.Name = "txtWholesalePrice"
        Me.txtWholesalePrice.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtWholesalePrice.Properties.MaskSettings.Set("mask", "c")
        Me.txtWholesalePrice.Size = New System.Drawing.Size(523, 20)
        Me.txtWholesalePrice.StyleController = Me.layoutControlTransactionCode
        Me.txtWholesalePrice.TabIndex = 51
        'txtQOH
        Me.txtQOH.EnterMoveNextControl = True
        Me.txtQOH.Location = New System.Drawing.Point(153, 622)
        Me.txtQOH.Name = "txtQOH"
        Me.txtQOH.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtQOH.Properties.MaskSettings.Set("mask", "n")
        Me.txtQOH.Size = New System.Drawing.Size(136, 20)
        Me.txtQOH.StyleController = Me.layoutControlTransactionCode
        Me.txtQOH.TabIndex = 52
        'txtReorderPoint
        Me.txtReorderPoint.EnterMoveNextControl = True
        Me.txtReorderPoint.Location = New System.Drawing.Point(422, 622)
        Me.txtReorderPoint.Name = "txtReorderPoint"
        Me.txtReorderPoint.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtReorderPoint.Properties.MaskSettings.Set("mask", "n")
        Me.txtReorderPoint.Size = New System.Drawing.Size(195, 20)
        Me.txtReorderPoint.StyleController = Me.layoutControlTransactionCode
        Me.txtReorderPoint.TabIndex = 53
        'ckWarnReorder
        Me.ckWarnReorder.EnterMoveNextControl = True
        Me.ckWarnReorder.Location = New System.Drawing.Point(621, 622)
        Me.ckWarnReorder.Name = "ckWarnReorder"
        Me.ckWarnReorder.Properties.Caption = "Warn when we hit the re-order point"
        Me.ckWarnReorder.Size = New System.Drawing.Size(324, 20)
        Me.ckWarnReorder.StyleController = Me.layoutControlTransactionCode
        Me.ckWarnReorder.TabIndex = 54
        'TextEdit1
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(153, 326)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(792, 20)
        Me.TextEdit1.StyleController = Me.layoutControlTransactionCode
        Me.TextEdit1.TabIndex = 56
        'spinAutoRecallCount
        Me.spinAutoRecallCount.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinAutoRecallCount.EnterMoveNextControl = True
        Me.spinAutoRecallCount.Location = New System.Drawing.Point(466, 518)
        Me.spinAutoRecallCount.Name = "spinAutoRecallCount"
        Me.spinAutoRecallCount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinAutoRecallCount.Properties.IsFloatValue = False
        Me.spinAutoRecallCount.Properties.MaskSettings.Set("mask", "N00")
        Me.spinAutoRecallCount.Size = New System.Drawing.Size(79, 20)
        Me.spinAutoRecallCount.StyleController = Me.layoutControlTransactionCode
        Me.spinAutoRecallCount.TabIndex = 62
        'ckSendDescription
        Me.ckSendDescription.EnterMoveNextControl = True
        Me.ckSendDescription.Location = New System.Drawing.Point(24, 278)
        Me.ckSendDescription.Name = "ckSendDescription"
        Me.ckSendDescription.Properties.Caption = "Send Description on Claim"
        Me.ckSendDescription.Size = New System.Drawing.Size(300, 20)
        Me.ckSendDescription.StyleController = Me.layoutControlTransactionCode
        Me.ckSendDescription.TabIndex = 65
        'txtNDC
        Me.txtNDC.EnterMoveNextControl = True
        Me.txtNDC.Location = New System.Drawing.Point(153, 210)
        Me.txtNDC.Name = "txtNDC"
        Me.txtNDC.Properties.MaxLength = 11
        Me.txtNDC.Size = New System.Drawing.Size(291, 20)
        Me.txtNDC.StyleController = Me.layoutControlTransactionCode
        Me.txtNDC.TabIndex = 66
        'txtNDCUnits
        Me.txtNDCUnits.EnterMoveNextControl = True
        Me.txtNDCUnits.Location = New System.Drawing.Point(880, 210)
        Me.txtNDCUnits.Name = "txtNDCUnits"
        Me.txtNDCUnits.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtNDCUnits.Properties.MaskSettings.Set("mask", "n")
        Me.txtNDCUnits.Size = New System.Drawing.Size(65, 20)
        Me.txtNDCUnits.StyleController = Me.layoutControlTransactionCode
        Me.txtNDCUnits.TabIndex = 67
        'cboNDCUnitType
        Me.cboNDCUnitType.EnterMoveNextControl = True
        Me.cboNDCUnitType.Location = New System.Drawing.Point(577, 210)
        Me.cboNDCUnitType.Name = "cboNDCUnitType"
        Me.cboNDCUnitType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboNDCUnitType.Properties.Items.AddRange(New Object() {"F2 - International Unit", "GR - Gram", "ME - Miligram", "ML - Milileter", "UN - Unit"})
        Me.cboNDCUnitType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboNDCUnitType.Size = New System.Drawing.Size(170, 20)
        Me.cboNDCUnitType.StyleController = Me.layoutControlTransactionCode
        Me.cboNDCUnitType.TabIndex = 68
        'spinApptHours
        Me.spinApptHours.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinApptHours.Location = New System.Drawing.Point(165, 518)
        Me.spinApptHours.Name = "spinApptHours"
        Me.spinApptHours.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinApptHours.Properties.IsFloatValue = False
        Me.spinApptHours.Properties.MaskSettings.Set("mask", "N00")
        Me.spinApptHours.Properties.MaxValue = New Decimal(New Integer() {23, 0, 0, 0})
        Me.spinApptHours.Size = New System.Drawing.Size(50, 20)
        Me.spinApptHours.StyleController = Me.layoutControlTransactionCode
        Me.spinApptHours.TabIndex = 69
        'spinApptMinutes
        Me.spinApptMinutes.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinApptMinutes.Location = New System.Drawing.Point(259, 518)
        Me.spinApptMinutes.Name = "spinApptMinutes"
        Me.spinApptMinutes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinApptMinutes.Properties.IsFloatValue = False
        Me.spinApptMinutes.Properties.MaskSettings.Set("mask", "N00")
        Me.spinApptMinutes.Properties.MaxValue = New Decimal(New Integer() {59, 0, 0, 0})
        Me.spinApptMinutes.Size = New System.Drawing.Size(50, 20)
        Me.spinApptMinutes.StyleController = Me.layoutControlTransactionCode
        Me.spinApptMinutes.TabIndex = 70
        'txtRevenueCode
        Me.txtRevenueCode.Location = New System.Drawing.Point(880, 186)
        Me.txtRevenueCode.Name = "txtRevenueCode"
        Me.txtRevenueCode.Size = New System.Drawing.Size(65, 20)
        Me.txtRevenueCode.StyleController = Me.layoutControlTransactionCode
        Me.txtRevenueCode.TabIndex = 71
        'txtExpected
        Me.txtExpected.Location = New System.Drawing.Point(577, 186)
        Me.txtExpected.Name = "txtExpected"
        Me.txtExpected.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtExpected.Properties.MaskSettings.Set("mask", "c")
        Me.txtExpected.Properties.UseMaskAsDisplayFormat = True
        Me.txtExpected.Size = New System.Drawing.Size(170, 20)
        Me.txtExpected.StyleController = Me.layoutControlTransactionCode
        Me.txtExpected.TabIndex = 72
        'txtAverageReimbursement
        Me.txtAverageReimbursement.Enabled = False
        Me.txtAverageReimbursement.Location = New System.Drawing.Point(153, 186)
        Me.txtAverageReimbursement.Name = "txtAverageReimbursement"
        Me.txtAverageReimbursement.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtAverageReimbursement.Properties.MaskSettings.Set("mask", "c")
        Me.txtAverageReimbursement.Properties.UseMaskAsDisplayFormat = True
        Me.txtAverageReimbursement.Size = New System.Drawing.Size(291, 20)
        Me.txtAverageReimbursement.StyleController = Me.layoutControlTransactionCode
        Me.txtAverageReimbursement.TabIndex = 73
        'ckIncludeOnCMS
        Me.ckIncludeOnCMS.Location = New System.Drawing.Point(638, 278)
        Me.ckIncludeOnCMS.Name = "ckIncludeOnCMS"
        Me.ckIncludeOnCMS.Properties.Caption = "Include On CMS"
        Me.ckIncludeOnCMS.Size = New System.Drawing.Size(307, 20)
        Me.ckIncludeOnCMS.StyleController = Me.layoutControlTransactionCode
        Me.ckIncludeOnCMS.TabIndex = 76
        'ckIncludeOnUB04
        Me.ckIncludeOnUB04.Location = New System.Drawing.Point(638, 302)
        Me.ckIncludeOnUB04.Name = "ckIncludeOnUB04"
        Me.ckIncludeOnUB04.Properties.Caption = "Include On UB04"
        Me.ckIncludeOnUB04.Size = New System.Drawing.Size(307, 20)
        Me.ckIncludeOnUB04.StyleController = Me.layoutControlTransactionCode
        Me.ckIncludeOnUB04.TabIndex = 77
        'txtM1
        Me.txtM1.EnterMoveNextControl = True
        Me.txtM1.Location = New System.Drawing.Point(76, 162)
        Me.txtM1.MaximumSize = New System.Drawing.Size(50, 0)
        Me.txtM1.Name = "txtM1"
        Me.txtM1.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM1.Properties.MaxLength = 2
        Me.txtM1.Size = New System.Drawing.Size(50, 20)
        Me.txtM1.StyleController = Me.layoutControlTransactionCode
        Me.txtM1.TabIndex = 78
        'txtM2
        Me.txtM2.EnterMoveNextControl = True
        Me.txtM2.Location = New System.Drawing.Point(182, 162)
        Me.txtM2.MaximumSize = New System.Drawing.Size(50, 0)
        Me.txtM2.Name = "txtM2"
        Me.txtM2.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM2.Properties.MaxLength = 2
        Me.txtM2.Size = New System.Drawing.Size(50, 20)
        Me.txtM2.StyleController = Me.layoutControlTransactionCode
        Me.txtM2.TabIndex = 79
        'txtM3
        Me.txtM3.EnterMoveNextControl = True
        Me.txtM3.Location = New System.Drawing.Point(288, 162)
        Me.txtM3.MaximumSize = New System.Drawing.Size(50, 0)
        Me.txtM3.Name = "txtM3"
        Me.txtM3.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM3.Properties.MaxLength = 2
        Me.txtM3.Size = New System.Drawing.Size(50, 20)
        Me.txtM3.StyleController = Me.layoutControlTransactionCode
        Me.txtM3.TabIndex = 80
        'txtM4
        Me.txtM4.EnterMoveNextControl = True
        Me.txtM4.Location = New System.Drawing.Point(394, 162)
        Me.txtM4.MaximumSize = New System.Drawing.Size(50, 0)
        Me.txtM4.Name = "txtM4"
        Me.txtM4.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtM4.Properties.MaxLength = 2
        Me.txtM4.Size = New System.Drawing.Size(50, 20)
        Me.txtM4.StyleController = Me.layoutControlTransactionCode
        Me.txtM4.TabIndex = 81
        'cmdDelete
        Me.cmdDelete.ImageOptions.Image = My.Resources.Resources.Delete16
        Me.cmdDelete.Location = New System.Drawing.Point(758, 12)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(59, 22)
        Me.cmdDelete.StyleController = Me.layoutControlTransactionCode
        Me.cmdDelete.TabIndex = 88
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "Delete"
        'cmdAdd
        Me.cmdAdd.ImageOptions.Image = My.Resources.Resources.Add16
        Me.cmdAdd.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmdAdd.Location = New System.Drawing.Point(707, 12)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(47, 22)
        Me.cmdAdd.StyleController = Me.layoutControlTransactionCode
        Me.cmdAdd.TabIndex = 89
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.Text = "Add"
        'cmdSave
        Me.cmdSave.Appearance.Options.UseTextOptions = True
        Me.cmdSave.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdSave.ImageOptions.Image = My.Resources.Resources.Save16
        Me.cmdSave.Location = New System.Drawing.Point(821, 12)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(52, 22)
        Me.cmdSave.StyleController = Me.layoutControlTransactionCode
        Me.cmdSave.TabIndex = 90
        Me.cmdSave.TabStop = False
        Me.cmdSave.Text = "Save"
        'cmdLayout
        Me.cmdLayout.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Hide
        Me.cmdLayout.DropDownControl = Me.PopupMenuLayout
        Me.cmdLayout.ImageOptions.Image = My.Resources.Resources.design2
        Me.cmdLayout.Location = New System.Drawing.Point(877, 12)
        Me.cmdLayout.Name = "cmdLayout"
        Me.cmdLayout.Size = New System.Drawing.Size(80, 22)
        Me.cmdLayout.StyleController = Me.layoutControlTransactionCode
        Me.cmdLayout.TabIndex = 91
        Me.cmdLayout.TabStop = False
        Me.cmdLayout.Text = "Layout"
        'PopupMenuLayout
        Me.PopupMenuLayout.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdCustomizeLayout), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdSaveLayout), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdLoadLayout)})
        Me.PopupMenuLayout.Manager = Me.BarManagerLayout
        Me.PopupMenuLayout.Name = "PopupMenuLayout"
        'cmdCustomizeLayout
        Me.cmdCustomizeLayout.Caption = "Customize Layout"
        Me.cmdCustomizeLayout.Id = 0
        Me.cmdCustomizeLayout.Name = "cmdCustomizeLayout"
        'cmdSaveLayout
        Me.cmdSaveLayout.Caption = "Save Layout"
        Me.cmdSaveLayout.Id = 1
        Me.cmdSaveLayout.Name = "cmdSaveLayout"
        'cmdLoadLayout
        Me.cmdLoadLayout.Caption = "Load Layout"
        Me.cmdLoadLayout.Id = 2
        Me.cmdLoadLayout.Name = "cmdLoadLayout"
        'BarManagerLayout
        Me.BarManagerLayout.DockControls.Add(Me.barDockControlTop)
        Me.BarManagerLayout.DockControls.Add(Me.barDockControlBottom)
        Me.BarManagerLayout.DockControls.Add(Me.barDockControlLeft)
        Me.BarManagerLayout.DockControls.Add(Me.barDockControlRight)
        Me.BarManagerLayout.Form = Me
        Me.BarManagerLayout.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdCustomizeLayout, Me.cmdSaveLayout, Me.cmdLoadLayout})
        Me.BarManagerLayout.MaxItemId = 3
        'barDockControlTop
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManagerLayout
        Me.barDockControlTop.Size = New System.Drawing.Size(969, 0)
        'barDockControlBottom
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 966)
        Me.barDockControlBottom.Manager = Me.BarManagerLayout
        Me.barDockControlBottom.Size = New System.Drawing.Size(969, 0)
        'barDockControlLeft
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManagerLayout
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 966)
        'barDockControlRight
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(969, 0)
        Me.barDockControlRight.Manager = Me.BarManagerLayout
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 966)
        'lcgInsurance
        Me.lcgInsurance.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgInsurance.GroupBordersVisible = False
        Me.lcgInsurance.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgCategories, Me.lcgAppointments, Me.lcgInventory, Me.lcgFeeSchedules, Me.lcgCodeOptions, Me.lcgKeyFields, Me.EmptySpaceItem2, Me.lciAdd, Me.lciDelete, Me.lciSave, Me.lciLayout, Me.lcgDefaults, Me.lciQCode})
        Me.lcgInsurance.Name = "Root"
        Me.lcgInsurance.Size = New System.Drawing.Size(969, 966)
        Me.lcgInsurance.TextVisible = False
        'lcgCategories
        Me.lcgCategories.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciFeeScheduleType1, Me.lciFeeScheduleType2, Me.lciFeeScheduleType3})
        Me.lcgCategories.Location = New System.Drawing.Point(0, 350)
        Me.lcgCategories.Name = "lcgCategories"
        Me.lcgCategories.Size = New System.Drawing.Size(949, 68)
        Me.lcgCategories.Text = "Code Categories"
        'lciFeeScheduleType1
        Me.lciFeeScheduleType1.Control = Me.lupCodeCat1
        Me.lciFeeScheduleType1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFeeScheduleType1.CustomizationFormText = "Fee Schedule Type"
        Me.lciFeeScheduleType1.Location = New System.Drawing.Point(0, 0)
        Me.lciFeeScheduleType1.Name = "lciFeeScheduleType1"
        Me.lciFeeScheduleType1.Size = New System.Drawing.Size(284, 24)
        Me.lciFeeScheduleType1.Text = "Code Category 1"
        Me.lciFeeScheduleType1.TextSize = New System.Drawing.Size(125, 13)
        'lciFeeScheduleType2
        Me.lciFeeScheduleType2.Control = Me.lupCodeCat2
        Me.lciFeeScheduleType2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFeeScheduleType2.CustomizationFormText = "Fee Schedule Type"
        Me.lciFeeScheduleType2.Location = New System.Drawing.Point(284, 0)
        Me.lciFeeScheduleType2.Name = "lciFeeScheduleType2"
        Me.lciFeeScheduleType2.Size = New System.Drawing.Size(289, 24)
        Me.lciFeeScheduleType2.Text = "Code Category 2"
        Me.lciFeeScheduleType2.TextSize = New System.Drawing.Size(125, 13)
        'lciFeeScheduleType3
        Me.lciFeeScheduleType3.Control = Me.lupCodeCat3
        Me.lciFeeScheduleType3.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciFeeScheduleType3.CustomizationFormText = "Fee Schedule Type"
        Me.lciFeeScheduleType3.Location = New System.Drawing.Point(573, 0)
        Me.lciFeeScheduleType3.Name = "lciFeeScheduleType3"
        Me.lciFeeScheduleType3.Size = New System.Drawing.Size(352, 24)
        Me.lciFeeScheduleType3.Text = "Code Category 3"
        Me.lciFeeScheduleType3.TextSize = New System.Drawing.Size(125, 13)
        'lcgAppointments
        Me.lcgAppointments.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgApptDefaults, Me.lcgAutoRecall})
        Me.lcgAppointments.Location = New System.Drawing.Point(0, 418)
        Me.lcgAppointments.Name = "lcgAppointments"
        Me.lcgAppointments.Size = New System.Drawing.Size(949, 136)
        Me.lcgAppointments.Text = "Appointments"
        'lcgApptDefaults
        Me.lcgApptDefaults.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciApptBack, Me.lciApptHours, Me.lblDurationHoursAnd, Me.lciApptMinutes, Me.lblDurationMinutes})
        Me.lcgApptDefaults.Location = New System.Drawing.Point(0, 0)
        Me.lcgApptDefaults.Name = "lcgApptDefaults"
        Me.lcgApptDefaults.Size = New System.Drawing.Size(430, 92)
        Me.lcgApptDefaults.Text = "Appointment Defaults"
        'lciApptBack
        Me.lciApptBack.Control = Me.cpeApptBack
        Me.lciApptBack.Location = New System.Drawing.Point(0, 0)
        Me.lciApptBack.Name = "lciApptBack"
        Me.lciApptBack.Size = New System.Drawing.Size(406, 24)
        Me.lciApptBack.Text = "Appointment Back Color"
        Me.lciApptBack.TextSize = New System.Drawing.Size(125, 13)
        'lciApptHours
        Me.lciApptHours.Control = Me.spinApptHours
        Me.lciApptHours.Location = New System.Drawing.Point(0, 24)
        Me.lciApptHours.Name = "lciApptHours"
        Me.lciApptHours.Size = New System.Drawing.Size(183, 24)
        Me.lciApptHours.Text = "Appointment Duration"
        Me.lciApptHours.TextSize = New System.Drawing.Size(125, 13)
        'lblDurationHoursAnd
        Me.lblDurationHoursAnd.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lblDurationHoursAnd.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDurationHoursAnd.AppearanceItemCaption.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblDurationHoursAnd.Location = New System.Drawing.Point(183, 24)
        Me.lblDurationHoursAnd.MaxSize = New System.Drawing.Size(80, 17)
        Me.lblDurationHoursAnd.MinSize = New System.Drawing.Size(40, 17)
        Me.lblDurationHoursAnd.Name = "lblDurationHoursAnd"
        Me.lblDurationHoursAnd.OptionsPrint.AppearanceItemText.Options.UseTextOptions = True
        Me.lblDurationHoursAnd.OptionsPrint.AppearanceItemText.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDurationHoursAnd.OptionsPrint.AppearanceItemText.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblDurationHoursAnd.Size = New System.Drawing.Size(40, 24)
        Me.lblDurationHoursAnd.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lblDurationHoursAnd.Text = "hours and "
        Me.lblDurationHoursAnd.TextSize = New System.Drawing.Size(125, 13)
        'lciApptMinutes
        Me.lciApptMinutes.Control = Me.spinApptMinutes
        Me.lciApptMinutes.Location = New System.Drawing.Point(223, 24)
        Me.lciApptMinutes.Name = "lciApptMinutes"
        Me.lciApptMinutes.Size = New System.Drawing.Size(54, 24)
        Me.lciApptMinutes.Text = "Duration Minutes"
        Me.lciApptMinutes.TextVisible = False
        'lblDurationMinutes
        Me.lblDurationMinutes.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lblDurationMinutes.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDurationMinutes.Location = New System.Drawing.Point(277, 24)
        Me.lblDurationMinutes.Name = "lblDurationMinutes"
        Me.lblDurationMinutes.Size = New System.Drawing.Size(129, 24)
        Me.lblDurationMinutes.Text = "minutes"
        Me.lblDurationMinutes.TextSize = New System.Drawing.Size(125, 13)
        'lcgAutoRecall
        Me.lcgAutoRecall.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciAutoRecall, Me.lciAutoRecallCount, Me.lciAutoRecallUnits})
        Me.lcgAutoRecall.Location = New System.Drawing.Point(430, 0)
        Me.lcgAutoRecall.Name = "lcgAutoRecall"
        Me.lcgAutoRecall.Size = New System.Drawing.Size(495, 92)
        Me.lcgAutoRecall.Text = "Automatic Recall"
        'lciAutoRecall
        Me.lciAutoRecall.Control = Me.ckAutoRecall
        Me.lciAutoRecall.Location = New System.Drawing.Point(0, 0)
        Me.lciAutoRecall.Name = "lciAutoRecall"
        Me.lciAutoRecall.Size = New System.Drawing.Size(471, 24)
        Me.lciAutoRecall.TextVisible = False
        'lciAutoRecallCount
        Me.lciAutoRecallCount.Control = Me.spinAutoRecallCount
        Me.lciAutoRecallCount.Location = New System.Drawing.Point(0, 24)
        Me.lciAutoRecallCount.Name = "lciAutoRecallCount"
        Me.lciAutoRecallCount.Size = New System.Drawing.Size(83, 24)
        Me.lciAutoRecallCount.Text = "Auto Recall Count"
        Me.lciAutoRecallCount.TextVisible = False
        'lciAutoRecallUnits
        Me.lciAutoRecallUnits.Control = Me.cboAutoRecallUnits
        Me.lciAutoRecallUnits.Location = New System.Drawing.Point(83, 24)
        Me.lciAutoRecallUnits.Name = "lciAutoRecallUnits"
        Me.lciAutoRecallUnits.Size = New System.Drawing.Size(388, 24)
        Me.lciAutoRecallUnits.Text = "Auto Recall Units"
        Me.lciAutoRecallUnits.TextVisible = False
        'lcgInventory
        Me.lcgInventory.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciRetailPrice, Me.lciQOH, Me.lciWholeSalePrice, Me.lciReorder, Me.lciWarnReorder})
        Me.lcgInventory.Location = New System.Drawing.Point(0, 554)
        Me.lcgInventory.Name = "lcgInventory"
        Me.lcgInventory.Size = New System.Drawing.Size(949, 92)
        Me.lcgInventory.Text = "Inventory"
        'lciRetailPrice
        Me.lciRetailPrice.Control = Me.txtRetailPrice
        Me.lciRetailPrice.Location = New System.Drawing.Point(0, 0)
        Me.lciRetailPrice.Name = "lciRetailPrice"
        Me.lciRetailPrice.Size = New System.Drawing.Size(269, 24)
        Me.lciRetailPrice.Text = "Retail Price"
        Me.lciRetailPrice.TextSize = New System.Drawing.Size(125, 13)
        'lciQOH
        Me.lciQOH.Control = Me.txtQOH
        Me.lciQOH.Location = New System.Drawing.Point(0, 24)
        Me.lciQOH.Name = "lciQOH"
        Me.lciQOH.Size = New System.Drawing.Size(269, 24)
        Me.lciQOH.Text = "Quantity On Hand"
        Me.lciQOH.TextSize = New System.Drawing.Size(125, 13)
        'lciWholeSalePrice
        Me.lciWholeSalePrice.Control = Me.txtWholesalePrice
        Me.lciWholeSalePrice.Location = New System.Drawing.Point(269, 0)
        Me.lciWholeSalePrice.Name = "lciWholeSalePrice"
        Me.lciWholeSalePrice.Size = New System.Drawing.Size(656, 24)
        Me.lciWholeSalePrice.Text = "Wholesale Price"
        Me.lciWholeSalePrice.TextSize = New System.Drawing.Size(125, 13)
        'lciReorder
        Me.lciReorder.Control = Me.txtReorderPoint
        Me.lciReorder.Location = New System.Drawing.Point(269, 24)
        Me.lciReorder.Name = "lciReorder"
        Me.lciReorder.Size = New System.Drawing.Size(328, 24)
        Me.lciReorder.Text = "Reorder Point"
        Me.lciReorder.TextSize = New System.Drawing.Size(125, 13)
        'lciWarnReorder
        Me.lciWarnReorder.Control = Me.ckWarnReorder
        Me.lciWarnReorder.Location = New System.Drawing.Point(597, 24)
        Me.lciWarnReorder.Name = "lciWarnReorder"
        Me.lciWarnReorder.Size = New System.Drawing.Size(328, 24)
        Me.lciWarnReorder.Text = "Warn when we hit the re-order point"
        Me.lciWarnReorder.TextVisible = False
        'lcgFeeSchedules
        Me.lcgFeeSchedules.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgFeeSchedules.ExpandButtonVisible = True
        Me.lcgFeeSchedules.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgFeeSchedules.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSplitFeeSchedules})
        Me.lcgFeeSchedules.Location = New System.Drawing.Point(0, 646)
        Me.lcgFeeSchedules.Name = "lcgFeeSchedules"
        Me.lcgFeeSchedules.Size = New System.Drawing.Size(949, 300)
        Me.lcgFeeSchedules.Text = "Fee Schedules"
        'lciSplitFeeSchedules
        Me.lciSplitFeeSchedules.Control = Me.splitFeeSchedule
        Me.lciSplitFeeSchedules.Location = New System.Drawing.Point(0, 0)
        Me.lciSplitFeeSchedules.Name = "lciSplitFeeSchedules"
        Me.lciSplitFeeSchedules.Size = New System.Drawing.Size(925, 254)
        Me.lciSplitFeeSchedules.TextVisible = False
        'lcgCodeOptions
        Me.lcgCodeOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSendDescription, Me.lciSendClia, Me.lciTaxable, Me.lciRVU, Me.lciChargePatientOnly, Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.lcgCodeOptions.Location = New System.Drawing.Point(0, 234)
        Me.lcgCodeOptions.Name = "lcgCodeOptions"
        Me.lcgCodeOptions.Size = New System.Drawing.Size(949, 116)
        Me.lcgCodeOptions.Text = "Code Options"
        'lciSendDescription
        Me.lciSendDescription.Control = Me.ckSendDescription
        Me.lciSendDescription.Location = New System.Drawing.Point(0, 0)
        Me.lciSendDescription.Name = "lciSendDescription"
        Me.lciSendDescription.Size = New System.Drawing.Size(304, 24)
        Me.lciSendDescription.TextVisible = False
        'lciSendClia
        Me.lciSendClia.Control = Me.ckSendClia
        Me.lciSendClia.Location = New System.Drawing.Point(304, 0)
        Me.lciSendClia.Name = "lciSendClia"
        Me.lciSendClia.Size = New System.Drawing.Size(310, 24)
        Me.lciSendClia.Text = "Send CLIA on claim"
        Me.lciSendClia.TextVisible = False
        'lciTaxable
        Me.lciTaxable.Control = Me.ckTaxable
        Me.lciTaxable.Location = New System.Drawing.Point(0, 24)
        Me.lciTaxable.Name = "lciTaxable"
        Me.lciTaxable.Size = New System.Drawing.Size(304, 24)
        Me.lciTaxable.TextVisible = False
        'lciRVU
        Me.lciRVU.Control = Me.TextEdit1
        Me.lciRVU.Location = New System.Drawing.Point(0, 48)
        Me.lciRVU.Name = "lciRVU"
        Me.lciRVU.Size = New System.Drawing.Size(925, 24)
        Me.lciRVU.Text = "RVU"
        Me.lciRVU.TextSize = New System.Drawing.Size(125, 13)
        'lciChargePatientOnly
        Me.lciChargePatientOnly.Control = Me.ckChargePatientOnly
        Me.lciChargePatientOnly.Location = New System.Drawing.Point(304, 24)
        Me.lciChargePatientOnly.Name = "lciChargePatientOnly"
        Me.lciChargePatientOnly.Size = New System.Drawing.Size(310, 24)
        Me.lciChargePatientOnly.TextVisible = False
        'LayoutControlItem3
        Me.LayoutControlItem3.Control = Me.ckIncludeOnCMS
        Me.LayoutControlItem3.Location = New System.Drawing.Point(614, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(311, 24)
        Me.LayoutControlItem3.TextVisible = False
        'LayoutControlItem4
        Me.LayoutControlItem4.Control = Me.ckIncludeOnUB04
        Me.LayoutControlItem4.Location = New System.Drawing.Point(614, 24)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(311, 24)
        Me.LayoutControlItem4.TextVisible = False
        'lcgKeyFields
        Me.lcgKeyFields.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciInsuranceName, Me.lciInactive, Me.lciDefaultCharge, Me.lciCodeType, Me.lciPaymentType, Me.lciPOS, Me.lciDefaultCPT})
        Me.lcgKeyFields.Location = New System.Drawing.Point(0, 26)
        Me.lcgKeyFields.Name = "lcgKeyFields"
        Me.lcgKeyFields.Size = New System.Drawing.Size(949, 92)
        Me.lcgKeyFields.Text = "Important Details"
        'lciInsuranceName
        Me.lciInsuranceName.Control = Me.txtDescription
        Me.lciInsuranceName.Location = New System.Drawing.Point(0, 0)
        Me.lciInsuranceName.Name = "lciInsuranceName"
        Me.lciInsuranceName.Size = New System.Drawing.Size(333, 24)
        Me.lciInsuranceName.Text = "Description"
        Me.lciInsuranceName.TextSize = New System.Drawing.Size(125, 13)
        'lciInactive
        Me.lciInactive.Control = Me.chkInactive
        Me.lciInactive.Location = New System.Drawing.Point(856, 0)
        Me.lciInactive.Name = "lciInactive"
        Me.lciInactive.Size = New System.Drawing.Size(69, 24)
        Me.lciInactive.Text = "Inactive"
        Me.lciInactive.TextVisible = False
        'lciDefaultCharge
        Me.lciDefaultCharge.Control = Me.txtDefaultCharge
        Me.lciDefaultCharge.Location = New System.Drawing.Point(333, 0)
        Me.lciDefaultCharge.Name = "lciDefaultCharge"
        Me.lciDefaultCharge.Size = New System.Drawing.Size(264, 24)
        Me.lciDefaultCharge.Text = "Charge"
        Me.lciDefaultCharge.TextSize = New System.Drawing.Size(125, 13)
        'lciCodeType
        Me.lciCodeType.Control = Me.cboCodeType
        Me.lciCodeType.Location = New System.Drawing.Point(0, 24)
        Me.lciCodeType.Name = "lciCodeType"
        Me.lciCodeType.Size = New System.Drawing.Size(333, 24)
        Me.lciCodeType.Text = "Code Type"
        Me.lciCodeType.TextSize = New System.Drawing.Size(125, 13)
        'lciPaymentType
        Me.lciPaymentType.Control = Me.cboPaymentType
        Me.lciPaymentType.Location = New System.Drawing.Point(597, 24)
        Me.lciPaymentType.Name = "lciPaymentType"
        Me.lciPaymentType.Size = New System.Drawing.Size(328, 24)
        Me.lciPaymentType.Text = "Payment Type"
        Me.lciPaymentType.TextSize = New System.Drawing.Size(125, 13)
        'lciPOS
        Me.lciPOS.Control = Me.lupPOS
        Me.lciPOS.Location = New System.Drawing.Point(597, 0)
        Me.lciPOS.Name = "lciPOS"
        Me.lciPOS.Size = New System.Drawing.Size(259, 24)
        Me.lciPOS.Text = "Place of Service Code"
        Me.lciPOS.TextSize = New System.Drawing.Size(125, 13)
        'lciDefaultCPT
        Me.lciDefaultCPT.Control = Me.txtDefaultCPT
        Me.lciDefaultCPT.Location = New System.Drawing.Point(333, 24)
        Me.lciDefaultCPT.Name = "lciDefaultCPT"
        Me.lciDefaultCPT.Size = New System.Drawing.Size(264, 24)
        Me.lciDefaultCPT.Text = "CPT"
        Me.lciDefaultCPT.TextSize = New System.Drawing.Size(125, 13)
        'EmptySpaceItem2
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(393, 0)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(302, 26)
        'lciAdd
        Me.lciAdd.Control = Me.cmdAdd
        Me.lciAdd.Location = New System.Drawing.Point(695, 0)
        Me.lciAdd.Name = "lciAdd"
        Me.lciAdd.Size = New System.Drawing.Size(51, 26)
        Me.lciAdd.TextVisible = False
        'lciDelete
        Me.lciDelete.Control = Me.cmdDelete
        Me.lciDelete.Location = New System.Drawing.Point(746, 0)
        Me.lciDelete.Name = "lciDelete"
        Me.lciDelete.Size = New System.Drawing.Size(63, 26)
        Me.lciDelete.TextVisible = False
        'lciSave
        Me.lciSave.Control = Me.cmdSave
        Me.lciSave.Location = New System.Drawing.Point(809, 0)
        Me.lciSave.Name = "lciSave"
        Me.lciSave.Size = New System.Drawing.Size(56, 26)
        Me.lciSave.TextVisible = False
        'lciLayout
        Me.lciLayout.Control = Me.cmdLayout
        Me.lciLayout.Location = New System.Drawing.Point(865, 0)
        Me.lciLayout.Name = "lciLayout"
        Me.lciLayout.Size = New System.Drawing.Size(84, 26)
        Me.lciLayout.TextVisible = False
        'lcgDefaults
        Me.lcgDefaults.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciNDCUnits, Me.lciNDCUnitType, Me.lciAverageReimbursement, Me.lciM1, Me.lciM2, Me.lciM3, Me.lciM4, Me.lciNDC, Me.lciRevenueCode, Me.lciExpected, Me.lciWarningCode})
        Me.lcgDefaults.Location = New System.Drawing.Point(0, 118)
        Me.lcgDefaults.Name = "lcgDefaults"
        Me.lcgDefaults.Size = New System.Drawing.Size(949, 116)
        Me.lcgDefaults.Text = "More Defaults"
        'lciNDCUnits
        Me.lciNDCUnits.Control = Me.txtNDCUnits
        Me.lciNDCUnits.Location = New System.Drawing.Point(727, 48)
        Me.lciNDCUnits.Name = "lciNDCUnits"
        Me.lciNDCUnits.Size = New System.Drawing.Size(198, 24)
        Me.lciNDCUnits.Text = "NDC Units"
        Me.lciNDCUnits.TextSize = New System.Drawing.Size(125, 13)
        'lciNDCUnitType
        Me.lciNDCUnitType.Control = Me.cboNDCUnitType
        Me.lciNDCUnitType.Location = New System.Drawing.Point(424, 48)
        Me.lciNDCUnitType.Name = "lciNDCUnitType"
        Me.lciNDCUnitType.Size = New System.Drawing.Size(303, 24)
        Me.lciNDCUnitType.Text = "NDC Unit Type"
        Me.lciNDCUnitType.TextSize = New System.Drawing.Size(125, 13)
        'lciAverageReimbursement
        Me.lciAverageReimbursement.Control = Me.txtAverageReimbursement
        Me.lciAverageReimbursement.Location = New System.Drawing.Point(0, 24)
        Me.lciAverageReimbursement.Name = "lciAverageReimbursement"
        Me.lciAverageReimbursement.Size = New System.Drawing.Size(424, 24)
        Me.lciAverageReimbursement.Text = "Average Reimbursement"
        Me.lciAverageReimbursement.TextSize = New System.Drawing.Size(125, 13)
        'lciM1
        Me.lciM1.Control = Me.txtM1
        Me.lciM1.Location = New System.Drawing.Point(0, 0)
        Me.lciM1.Name = "lciM1"
        Me.lciM1.Size = New System.Drawing.Size(106, 24)
        Me.lciM1.Text = "Modifier 1"
        Me.lciM1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciM1.TextSize = New System.Drawing.Size(47, 13)
        Me.lciM1.TextToControlDistance = 5
        'lciM2
        Me.lciM2.Control = Me.txtM2
        Me.lciM2.Location = New System.Drawing.Point(106, 0)
        Me.lciM2.Name = "lciM2"
        Me.lciM2.Size = New System.Drawing.Size(106, 24)
        Me.lciM2.Text = "Modifier 2"
        Me.lciM2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciM2.TextSize = New System.Drawing.Size(47, 13)
        Me.lciM2.TextToControlDistance = 5
        'lciM3
        Me.lciM3.Control = Me.txtM3
        Me.lciM3.Location = New System.Drawing.Point(212, 0)
        Me.lciM3.Name = "lciM3"
        Me.lciM3.Size = New System.Drawing.Size(106, 24)
        Me.lciM3.Text = "Modifier 3"
        Me.lciM3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciM3.TextSize = New System.Drawing.Size(47, 13)
        Me.lciM3.TextToControlDistance = 5
        'lciM4
        Me.lciM4.Control = Me.txtM4
        Me.lciM4.Location = New System.Drawing.Point(318, 0)
        Me.lciM4.Name = "lciM4"
        Me.lciM4.Size = New System.Drawing.Size(106, 24)
        Me.lciM4.Text = "Modifier 4"
        Me.lciM4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciM4.TextSize = New System.Drawing.Size(47, 13)
        Me.lciM4.TextToControlDistance = 5
        'lciNDC
        Me.lciNDC.Control = Me.txtNDC
        Me.lciNDC.Location = New System.Drawing.Point(0, 48)
        Me.lciNDC.Name = "lciNDC"
        Me.lciNDC.Size = New System.Drawing.Size(424, 24)
        Me.lciNDC.Text = "National Drug Code (NDC)"
        Me.lciNDC.TextSize = New System.Drawing.Size(125, 13)
        'lciRevenueCode
        Me.lciRevenueCode.Control = Me.txtRevenueCode
        Me.lciRevenueCode.Location = New System.Drawing.Point(727, 24)
        Me.lciRevenueCode.Name = "lciRevenueCode"
        Me.lciRevenueCode.Size = New System.Drawing.Size(198, 24)
        Me.lciRevenueCode.Text = "Revenue Code"
        Me.lciRevenueCode.TextSize = New System.Drawing.Size(125, 13)
        'lciExpected
        Me.lciExpected.Control = Me.txtExpected
        Me.lciExpected.Location = New System.Drawing.Point(424, 24)
        Me.lciExpected.Name = "lciExpected"
        Me.lciExpected.Size = New System.Drawing.Size(303, 24)
        Me.lciExpected.Text = "Expected"
        Me.lciExpected.TextSize = New System.Drawing.Size(125, 13)
        'lciWarningCode
        Me.lciWarningCode.Control = Me.lupWarningCode
        Me.lciWarningCode.Location = New System.Drawing.Point(424, 0)
        Me.lciWarningCode.Name = "lciWarningCode"
        Me.lciWarningCode.Size = New System.Drawing.Size(501, 24)
        Me.lciWarningCode.Text = "Warning Code"
        Me.lciWarningCode.TextSize = New System.Drawing.Size(125, 13)
        'lciQCode
        Me.lciQCode.Control = Me.lupQCODE
        Me.lciQCode.Location = New System.Drawing.Point(0, 0)
        Me.lciQCode.Name = "lciQCode"
        Me.lciQCode.Size = New System.Drawing.Size(393, 26)
        Me.lciQCode.Text = "Quick Code"
        Me.lciQCode.TextSize = New System.Drawing.Size(125, 13)
        'frmTransactionCodes
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(969, 966)
        Me.Controls.Add(Me.layoutControlTransactionCode)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "frmTransactionCodes"
        Me.Text = "Transaction Codes"
        CType(Me.layoutControlTransactionCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layoutControlTransactionCode.ResumeLayout(False)
        CType(Me.lupQCODE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFeeSchedule.Panel1.ResumeLayout(False)
        Me.splitFeeSchedule.Panel2.ResumeLayout(False)
        CType(Me.splitFeeSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitFeeSchedule.ResumeLayout(False)
        CType(Me.flxFeeSchedules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlFeeScheduleDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlFeeScheduleDetails.ResumeLayout(False)
        CType(Me.lupFeeScheduleEffectiveDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupFeeScheduleName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupFeeSchedulePOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleRevenueCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleCPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleM1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleM2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleM3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleM4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleExpected.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleCharge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeeScheduleCoPay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeSchedulePOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleCPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleEffectiveDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleExpected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleRevenueCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleCoPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cpeApptBack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupWarningCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupPOS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCodeCat1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCodeCat2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCodeCat3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInactive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCodeType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPaymentType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSendClia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefaultCPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefaultCharge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTaxable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckChargePatientOnly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAutoRecallUnits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAutoRecall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRetailPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWholesalePrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQOH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReorderPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckWarnReorder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinAutoRecallCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSendDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNDC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNDCUnits.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNDCUnitType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinApptHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinApptMinutes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRevenueCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpected.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAverageReimbursement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIncludeOnCMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIncludeOnUB04.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtM4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManagerLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgInsurance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleType1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleType2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFeeScheduleType3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAppointments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgApptDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciApptBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciApptHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDurationHoursAnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciApptMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDurationMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAutoRecall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAutoRecall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAutoRecallCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAutoRecallUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgInventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRetailPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQOH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWholeSalePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWarnReorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFeeSchedules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSplitFeeSchedules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCodeOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSendDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSendClia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTaxable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRVU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciChargePatientOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgKeyFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsuranceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCodeType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPaymentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultCPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNDCUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNDCUnitType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAverageReimbursement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNDC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRevenueCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExpected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWarningCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
