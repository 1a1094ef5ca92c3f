Partial Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.LayoutControlAutoPost = New DevExpress.XtraLayout.LayoutControl()
        Me.GridPostHistory = New DevExpress.XtraGrid.GridControl()
        Me.viewPostHistory = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblSomeAdjCodesMissing = New DevExpress.XtraEditors.LabelControl()
        Me.ProgressBarLoadingERA = New DevExpress.XtraEditors.ProgressBarControl()
        Me.pnlCheckImage = New System.Windows.Forms.Panel()
        Me.lblPayerID = New DevExpress.XtraEditors.LabelControl()
        Me.lblPostAmountIs = New DevExpress.XtraEditors.LabelControl()
        Me.lblCheckAmountIs = New DevExpress.XtraEditors.LabelControl()
        Me.lblCheckDateIs = New DevExpress.XtraEditors.LabelControl()
        Me.lblCheckNumberIs = New DevExpress.XtraEditors.LabelControl()
        Me.lblPostAmount = New DevExpress.XtraEditors.LabelControl()
        Me.lblCheckAmount = New DevExpress.XtraEditors.LabelControl()
        Me.lblCheckDate = New DevExpress.XtraEditors.LabelControl()
        Me.lblCheckNumber = New DevExpress.XtraEditors.LabelControl()
        Me.lblPayToNameAndAddressIs = New DevExpress.XtraEditors.LabelControl()
        Me.lblPayerIs = New DevExpress.XtraEditors.LabelControl()
        Me.lblPayToTheOrderOf = New DevExpress.XtraEditors.LabelControl()
        Me.lblPayerName = New DevExpress.XtraEditors.LabelControl()
        Me.gridERAFiles = New DevExpress.XtraGrid.GridControl()
        Me.viewERAFiles = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.repoMatchBillLink = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.gridPaymentDetails = New DevExpress.XtraGrid.GridControl()
        Me.viewPaymentDetails = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.dtpPaymentDate = New DevExpress.XtraEditors.DateEdit()
        Me.dtpEntry = New DevExpress.XtraEditors.DateEdit()
        Me.txtNote = New DevExpress.XtraEditors.TextEdit()
        Me.ckEFT = New DevExpress.XtraEditors.CheckEdit()
        Me.ckMarkNextInsPrinted = New DevExpress.XtraEditors.CheckEdit()
        Me.cboPIP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboSIP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboTIP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboPPIP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboPSIP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboPTIP = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboWO1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboWO2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboNote1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboNote2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboICB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboACB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtCheckNumber = New DevExpress.XtraEditors.TextEdit()
        Me.cmdNext = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPost = New DevExpress.XtraEditors.SimpleButton()
        Me.ckAgree = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdBack = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cboUserCode = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmdExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdPrintEOB = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdChooseAnERA = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdUnpostERAs = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdExcelPostHx = New DevExpress.XtraEditors.SimpleButton()
        Me.ckIgnoreChargeBacks = New DevExpress.XtraEditors.CheckEdit()
        Me.txtPayType = New DevExpress.XtraEditors.TextEdit()
        Me.cmdPrintReports = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenuForPostReports = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarManagerForPostReports = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TabbedControlGroupAutoPost = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.lcgTabReports = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lblWorkingOn = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lblItemsUnableToPost = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgTabCheckDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgCheckOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgTransactionCodes = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciChargeBack = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNote1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWriteOff1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTertiaryPaymentCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSecondaryPaymentCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPrimaryPaymentCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPartialPrimary = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPartialSecondary = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPartialTertiary = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWriteOff2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNote2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAdjBack = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgAutoPostOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciNote = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCheckNumber = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEntryDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPaymentDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEFT = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMarkSecondaryPrinted = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUserCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciIgnoreChargeBacks = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPayType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNext = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgTabPaymentDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciGridPaymentDetails = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCKAgree = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciProgressBar = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSomeReasonCodesMissing = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgCheckDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciCheckPanel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ToolTipColorReason = New DevExpress.Utils.ToolTipController(Me.components)
        Me.FlyoutPanelMatchBilling = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControlMatchBilling = New DevExpress.Utils.FlyoutPanelControl()
        Me.LayoutControlFindMatch = New DevExpress.XtraLayout.LayoutControl()
        Me.lupBilling = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupPatient = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmdCancelFindBilling = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOKFindBilling = New DevExpress.XtraEditors.SimpleButton()
        Me.gridMatchBills = New DevExpress.XtraGrid.GridControl()
        Me.viewMatchBills = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lupBillingDetailLines = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.txtPatientName = New DevExpress.XtraEditors.TextEdit()
        Me.txtInsID = New DevExpress.XtraEditors.TextEdit()
        Me.txtCLP01 = New DevExpress.XtraEditors.TextEdit()
        Me.txtCharges = New DevExpress.XtraEditors.TextEdit()
        Me.ckIncludeZero = New DevExpress.XtraEditors.CheckEdit()
        Me.txtPatientSelected = New DevExpress.XtraEditors.TextEdit()
        Me.lcgMatchBillingMain = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgInfoInERA = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciPatientName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInsuranceID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCharges = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciChart = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgInfoInPhx = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcilMatchPatient = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciBilling = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPatientSelected = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCkIncludeZero = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgMatch = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciERAInfoGrid = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.toolTipWhoUnposted = New DevExpress.Utils.ToolTipController(Me.components)
        CType(Me.LayoutControlAutoPost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlAutoPost.SuspendLayout()
        CType(Me.GridPostHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewPostHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarLoadingERA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCheckImage.SuspendLayout()
        CType(Me.gridERAFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewERAFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoMatchBillLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPaymentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewPaymentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpPaymentDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpPaymentDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpEntry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpEntry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckEFT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckMarkNextInsPrinted.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPIP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSIP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTIP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPPIP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPSIP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPTIP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWO1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWO2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNote1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNote2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboICB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboACB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCheckNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAgree.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUserCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckIgnoreChargeBacks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuForPostReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManagerForPostReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroupAutoPost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTabReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWorkingOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItemsUnableToPost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTabCheckDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCheckOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTransactionCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciChargeBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNote1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWriteOff1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryPaymentCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryPaymentCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimaryPaymentCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPartialPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPartialSecondary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPartialTertiary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWriteOff2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNote2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAdjBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAutoPostOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCheckNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEntryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPaymentDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEFT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMarkSecondaryPrinted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUserCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIgnoreChargeBacks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPayType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTabPaymentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGridPaymentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCKAgree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSomeReasonCodesMissing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCheckDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCheckPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlyoutPanelMatchBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelMatchBilling.SuspendLayout()
        CType(Me.FlyoutPanelControlMatchBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControlMatchBilling.SuspendLayout()
        CType(Me.LayoutControlFindMatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlFindMatch.SuspendLayout()
        CType(Me.lupBilling.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupPatient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridMatchBills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewMatchBills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupBillingDetailLines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPatientName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCLP01.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharges.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckIncludeZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPatientSelected.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgMatchBillingMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgInfoInERA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatientName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInsuranceID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgInfoInPhx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcilMatchPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBilling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatientSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCkIncludeZero, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgMatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciERAInfoGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlAutoPost
        '
        Me.LayoutControlAutoPost.Controls.Add(Me.GridPostHistory)
        Me.LayoutControlAutoPost.Controls.Add(Me.lblSomeAdjCodesMissing)
        Me.LayoutControlAutoPost.Controls.Add(Me.ProgressBarLoadingERA)
        Me.LayoutControlAutoPost.Controls.Add(Me.pnlCheckImage)
        Me.LayoutControlAutoPost.Controls.Add(Me.gridERAFiles)
        Me.LayoutControlAutoPost.Controls.Add(Me.gridPaymentDetails)
        Me.LayoutControlAutoPost.Controls.Add(Me.dtpPaymentDate)
        Me.LayoutControlAutoPost.Controls.Add(Me.dtpEntry)
        Me.LayoutControlAutoPost.Controls.Add(Me.txtNote)
        Me.LayoutControlAutoPost.Controls.Add(Me.ckEFT)
        Me.LayoutControlAutoPost.Controls.Add(Me.ckMarkNextInsPrinted)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboPIP)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboSIP)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboTIP)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboPPIP)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboPSIP)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboPTIP)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboWO1)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboWO2)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboNote1)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboNote2)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboICB)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboACB)
        Me.LayoutControlAutoPost.Controls.Add(Me.txtCheckNumber)
        Me.LayoutControlAutoPost.Controls.Add(Me.cmdNext)
        Me.LayoutControlAutoPost.Controls.Add(Me.cmdPost)
        Me.LayoutControlAutoPost.Controls.Add(Me.ckAgree)
        Me.LayoutControlAutoPost.Controls.Add(Me.cmdBack)
        Me.LayoutControlAutoPost.Controls.Add(Me.cmdClose)
        Me.LayoutControlAutoPost.Controls.Add(Me.cboUserCode)
        Me.LayoutControlAutoPost.Controls.Add(Me.cmdExcel)
        Me.LayoutControlAutoPost.Controls.Add(Me.cmdPrintEOB)
        Me.LayoutControlAutoPost.Controls.Add(Me.cmdChooseAnERA)
        Me.LayoutControlAutoPost.Controls.Add(Me.cmdUnpostERAs)
        Me.LayoutControlAutoPost.Controls.Add(Me.cmdExcelPostHx)
        Me.LayoutControlAutoPost.Controls.Add(Me.ckIgnoreChargeBacks)
        Me.LayoutControlAutoPost.Controls.Add(Me.txtPayType)
        Me.LayoutControlAutoPost.Controls.Add(Me.cmdPrintReports)
        Me.LayoutControlAutoPost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlAutoPost.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlAutoPost.Name = "LayoutControlAutoPost"
        Me.LayoutControlAutoPost.Root = Me.Root
        Me.LayoutControlAutoPost.Size = New System.Drawing.Size(1175, 989)
        Me.LayoutControlAutoPost.TabIndex = 0
        Me.LayoutControlAutoPost.Text = "LayoutControl1"
        '
        'GridPostHistory
        '
        Me.GridPostHistory.Location = New System.Drawing.Point(24, 278)
        Me.GridPostHistory.MainView = Me.viewPostHistory
        Me.GridPostHistory.Name = "GridPostHistory"
        Me.GridPostHistory.Size = New System.Drawing.Size(1127, 636)
        Me.GridPostHistory.TabIndex = 40
        Me.GridPostHistory.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewPostHistory})
        '
        'viewPostHistory
        '
        Me.viewPostHistory.GridControl = Me.GridPostHistory
        Me.viewPostHistory.Name = "viewPostHistory"
        Me.viewPostHistory.OptionsBehavior.ReadOnly = True
        Me.viewPostHistory.OptionsSelection.MultiSelect = True
        Me.viewPostHistory.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        '
        'lblSomeAdjCodesMissing
        '
        Me.lblSomeAdjCodesMissing.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblSomeAdjCodesMissing.Appearance.Options.UseForeColor = True
        Me.lblSomeAdjCodesMissing.Appearance.Options.UseTextOptions = True
        Me.lblSomeAdjCodesMissing.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblSomeAdjCodesMissing.Location = New System.Drawing.Point(24, 926)
        Me.lblSomeAdjCodesMissing.Name = "lblSomeAdjCodesMissing"
        Me.lblSomeAdjCodesMissing.Size = New System.Drawing.Size(1127, 13)
        Me.lblSomeAdjCodesMissing.StyleController = Me.LayoutControlAutoPost
        Me.lblSomeAdjCodesMissing.TabIndex = 37
        Me.lblSomeAdjCodesMissing.Text = "        ******* Warning! Some Claim Adjustment Reason Codes were missing! *******"
        '
        'ProgressBarLoadingERA
        '
        Me.ProgressBarLoadingERA.Location = New System.Drawing.Point(24, 222)
        Me.ProgressBarLoadingERA.Name = "ProgressBarLoadingERA"
        Me.ProgressBarLoadingERA.Properties.ShowTitle = True
        Me.ProgressBarLoadingERA.Properties.Step = 1
        Me.ProgressBarLoadingERA.Size = New System.Drawing.Size(1127, 18)
        Me.ProgressBarLoadingERA.StyleController = Me.LayoutControlAutoPost
        Me.ProgressBarLoadingERA.TabIndex = 34
        '
        'pnlCheckImage
        '
        Me.pnlCheckImage.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlCheckImage.BackgroundImage = Global.Phoenix.My.Resources.Resources.Check_Background1
        Me.pnlCheckImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlCheckImage.Controls.Add(Me.lblPayerID)
        Me.pnlCheckImage.Controls.Add(Me.lblPostAmountIs)
        Me.pnlCheckImage.Controls.Add(Me.lblCheckAmountIs)
        Me.pnlCheckImage.Controls.Add(Me.lblCheckDateIs)
        Me.pnlCheckImage.Controls.Add(Me.lblCheckNumberIs)
        Me.pnlCheckImage.Controls.Add(Me.lblPostAmount)
        Me.pnlCheckImage.Controls.Add(Me.lblCheckAmount)
        Me.pnlCheckImage.Controls.Add(Me.lblCheckDate)
        Me.pnlCheckImage.Controls.Add(Me.lblCheckNumber)
        Me.pnlCheckImage.Controls.Add(Me.lblPayToNameAndAddressIs)
        Me.pnlCheckImage.Controls.Add(Me.lblPayerIs)
        Me.pnlCheckImage.Controls.Add(Me.lblPayToTheOrderOf)
        Me.pnlCheckImage.Controls.Add(Me.lblPayerName)
        Me.pnlCheckImage.Location = New System.Drawing.Point(24, 46)
        Me.pnlCheckImage.MaximumSize = New System.Drawing.Size(0, 126)
        Me.pnlCheckImage.MinimumSize = New System.Drawing.Size(0, 126)
        Me.pnlCheckImage.Name = "pnlCheckImage"
        Me.pnlCheckImage.Size = New System.Drawing.Size(1127, 126)
        Me.pnlCheckImage.TabIndex = 30
        '
        'lblPayerID
        '
        Me.lblPayerID.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayerID.Appearance.Options.UseFont = True
        Me.lblPayerID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblPayerID.Location = New System.Drawing.Point(18, 102)
        Me.lblPayerID.Name = "lblPayerID"
        Me.lblPayerID.Size = New System.Drawing.Size(187, 19)
        Me.lblPayerID.TabIndex = 14
        Me.lblPayerID.Tag = "-1"
        Me.lblPayerID.Text = "Payer ID: 12345"
        '
        'lblPostAmountIs
        '
        Me.lblPostAmountIs.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPostAmountIs.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostAmountIs.Appearance.Options.UseFont = True
        Me.lblPostAmountIs.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblPostAmountIs.Location = New System.Drawing.Point(1005, 70)
        Me.lblPostAmountIs.Name = "lblPostAmountIs"
        Me.lblPostAmountIs.Size = New System.Drawing.Size(176, 16)
        Me.lblPostAmountIs.TabIndex = 13
        '
        'lblCheckAmountIs
        '
        Me.lblCheckAmountIs.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCheckAmountIs.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckAmountIs.Appearance.Options.UseFont = True
        Me.lblCheckAmountIs.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblCheckAmountIs.Location = New System.Drawing.Point(1005, 48)
        Me.lblCheckAmountIs.Name = "lblCheckAmountIs"
        Me.lblCheckAmountIs.Size = New System.Drawing.Size(176, 16)
        Me.lblCheckAmountIs.TabIndex = 12
        '
        'lblCheckDateIs
        '
        Me.lblCheckDateIs.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCheckDateIs.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckDateIs.Appearance.Options.UseFont = True
        Me.lblCheckDateIs.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblCheckDateIs.Location = New System.Drawing.Point(1005, 26)
        Me.lblCheckDateIs.Name = "lblCheckDateIs"
        Me.lblCheckDateIs.Size = New System.Drawing.Size(176, 16)
        Me.lblCheckDateIs.TabIndex = 10
        Me.lblCheckDateIs.Text = "04/07/2026"
        '
        'lblCheckNumberIs
        '
        Me.lblCheckNumberIs.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCheckNumberIs.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckNumberIs.Appearance.Options.UseFont = True
        Me.lblCheckNumberIs.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblCheckNumberIs.Location = New System.Drawing.Point(1005, 4)
        Me.lblCheckNumberIs.Name = "lblCheckNumberIs"
        Me.lblCheckNumberIs.Size = New System.Drawing.Size(176, 16)
        Me.lblCheckNumberIs.TabIndex = 9
        Me.lblCheckNumberIs.Text = "1976198903192022"
        '
        'lblPostAmount
        '
        Me.lblPostAmount.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPostAmount.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostAmount.Appearance.Options.UseFont = True
        Me.lblPostAmount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblPostAmount.Location = New System.Drawing.Point(882, 70)
        Me.lblPostAmount.Name = "lblPostAmount"
        Me.lblPostAmount.Size = New System.Drawing.Size(100, 16)
        Me.lblPostAmount.TabIndex = 8
        Me.lblPostAmount.Text = "Post Amount: "
        '
        'lblCheckAmount
        '
        Me.lblCheckAmount.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCheckAmount.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckAmount.Appearance.Options.UseFont = True
        Me.lblCheckAmount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblCheckAmount.Location = New System.Drawing.Point(882, 48)
        Me.lblCheckAmount.Name = "lblCheckAmount"
        Me.lblCheckAmount.Size = New System.Drawing.Size(100, 16)
        Me.lblCheckAmount.TabIndex = 7
        Me.lblCheckAmount.Text = "Check Amount: "
        '
        'lblCheckDate
        '
        Me.lblCheckDate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCheckDate.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckDate.Appearance.Options.UseFont = True
        Me.lblCheckDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblCheckDate.Location = New System.Drawing.Point(882, 26)
        Me.lblCheckDate.Name = "lblCheckDate"
        Me.lblCheckDate.Size = New System.Drawing.Size(100, 16)
        Me.lblCheckDate.TabIndex = 5
        Me.lblCheckDate.Text = "Check Date: "
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCheckNumber.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckNumber.Appearance.Options.UseFont = True
        Me.lblCheckNumber.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblCheckNumber.Location = New System.Drawing.Point(882, 4)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.Size = New System.Drawing.Size(100, 16)
        Me.lblCheckNumber.TabIndex = 4
        Me.lblCheckNumber.Text = "Check Number: "
        '
        'lblPayToNameAndAddressIs
        '
        Me.lblPayToNameAndAddressIs.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayToNameAndAddressIs.Appearance.Options.UseFont = True
        Me.lblPayToNameAndAddressIs.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblPayToNameAndAddressIs.Location = New System.Drawing.Point(343, 19)
        Me.lblPayToNameAndAddressIs.Name = "lblPayToNameAndAddressIs"
        Me.lblPayToNameAndAddressIs.Size = New System.Drawing.Size(216, 97)
        Me.lblPayToNameAndAddressIs.TabIndex = 3
        Me.lblPayToNameAndAddressIs.Text = "Dr. Indiana Jones, M.D." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "123 Main St" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ste 345" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bellingham, WA 98225" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tax ID: 123456789" & Global.Microsoft.VisualBasic.ChrW(13) &
    Global.Microsoft.VisualBasic.ChrW(10) & "NPI: 7890654321"
        '
        'lblPayerIs
        '
        Me.lblPayerIs.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayerIs.Appearance.Options.UseFont = True
        Me.lblPayerIs.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblPayerIs.Location = New System.Drawing.Point(18, 19)
        Me.lblPayerIs.Name = "lblPayerIs"
        Me.lblPayerIs.Size = New System.Drawing.Size(187, 85)
        Me.lblPayerIs.TabIndex = 2
        Me.lblPayerIs.Text = "Blue Cross of CA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "123 Payer Way" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Department 123" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Woodland Hills, CA 91034" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tax ID: 1234356789"
        '
        'lblPayToTheOrderOf
        '
        Me.lblPayToTheOrderOf.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayToTheOrderOf.Appearance.Options.UseFont = True
        Me.lblPayToTheOrderOf.Location = New System.Drawing.Point(324, 3)
        Me.lblPayToTheOrderOf.Name = "lblPayToTheOrderOf"
        Me.lblPayToTheOrderOf.Size = New System.Drawing.Size(130, 16)
        Me.lblPayToTheOrderOf.TabIndex = 1
        Me.lblPayToTheOrderOf.Text = "Pay To The Order Of"
        '
        'lblPayerName
        '
        Me.lblPayerName.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayerName.Appearance.Options.UseFont = True
        Me.lblPayerName.Location = New System.Drawing.Point(7, 4)
        Me.lblPayerName.Name = "lblPayerName"
        Me.lblPayerName.Size = New System.Drawing.Size(38, 16)
        Me.lblPayerName.TabIndex = 0
        Me.lblPayerName.Text = "Payer"
        '
        'gridERAFiles
        '
        Me.gridERAFiles.Location = New System.Drawing.Point(24, 222)
        Me.gridERAFiles.MainView = Me.viewERAFiles
        Me.gridERAFiles.Name = "gridERAFiles"
        Me.gridERAFiles.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repoMatchBillLink})
        Me.gridERAFiles.Size = New System.Drawing.Size(1127, 461)
        Me.gridERAFiles.TabIndex = 26
        Me.gridERAFiles.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewERAFiles})
        '
        'viewERAFiles
        '
        Me.viewERAFiles.GridControl = Me.gridERAFiles
        Me.viewERAFiles.Name = "viewERAFiles"
        Me.viewERAFiles.OptionsBehavior.Editable = False
        Me.viewERAFiles.OptionsBehavior.ReadOnly = True
        Me.viewERAFiles.OptionsFind.FindMode = DevExpress.XtraEditors.FindMode.Always
        Me.viewERAFiles.OptionsFind.FindPanelLocation = DevExpress.XtraGrid.Views.Grid.GridFindPanelLocation.Panel
        Me.viewERAFiles.OptionsNavigation.AutoFocusNewRow = True
        Me.viewERAFiles.OptionsSelection.ShowCheckBoxSelectorInColumnHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewERAFiles.OptionsSelection.ShowCheckBoxSelectorInGroupRow = DevExpress.Utils.DefaultBoolean.[True]
        '
        'repoMatchBillLink
        '
        Me.repoMatchBillLink.Appearance.BackColor = System.Drawing.Color.Tomato
        Me.repoMatchBillLink.Appearance.Options.UseBackColor = True
        Me.repoMatchBillLink.AutoHeight = False
        Me.repoMatchBillLink.Caption = "Billing Not Found! Click Here to Find It Manually!"
        Me.repoMatchBillLink.Name = "repoMatchBillLink"
        '
        'gridPaymentDetails
        '
        Me.gridPaymentDetails.Location = New System.Drawing.Point(24, 244)
        Me.gridPaymentDetails.MainView = Me.viewPaymentDetails
        Me.gridPaymentDetails.Name = "gridPaymentDetails"
        Me.gridPaymentDetails.Size = New System.Drawing.Size(1127, 678)
        Me.gridPaymentDetails.TabIndex = 21
        Me.gridPaymentDetails.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewPaymentDetails})
        '
        'viewPaymentDetails
        '
        Me.viewPaymentDetails.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.viewPaymentDetails.Appearance.GroupRow.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.viewPaymentDetails.Appearance.GroupRow.Options.UseBackColor = True
        Me.viewPaymentDetails.Appearance.GroupRow.Options.UseFont = True
        Me.viewPaymentDetails.GridControl = Me.gridPaymentDetails
        Me.viewPaymentDetails.GroupFormat = "{1} {2}"
        Me.viewPaymentDetails.Name = "viewPaymentDetails"
        Me.viewPaymentDetails.OptionsBehavior.AutoExpandAllGroups = True
        Me.viewPaymentDetails.OptionsCustomization.AllowGroup = False
        Me.viewPaymentDetails.OptionsSelection.MultiSelect = True
        Me.viewPaymentDetails.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.viewPaymentDetails.OptionsSelection.ShowCheckBoxSelectorInColumnHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewPaymentDetails.OptionsSelection.ShowCheckBoxSelectorInGroupRow = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewPaymentDetails.OptionsView.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.viewPaymentDetails.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.viewPaymentDetails.OptionsView.ShowGroupPanel = False
        Me.viewPaymentDetails.OptionsView.ShowIndicator = False
        '
        'dtpPaymentDate
        '
        Me.dtpPaymentDate.EditValue = Nothing
        Me.dtpPaymentDate.EnterMoveNextControl = True
        Me.dtpPaymentDate.Location = New System.Drawing.Point(506, 751)
        Me.dtpPaymentDate.Name = "dtpPaymentDate"
        Me.dtpPaymentDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpPaymentDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpPaymentDate.Size = New System.Drawing.Size(108, 20)
        Me.dtpPaymentDate.StyleController = Me.LayoutControlAutoPost
        Me.dtpPaymentDate.TabIndex = 5
        '
        'dtpEntry
        '
        Me.dtpEntry.EditValue = Nothing
        Me.dtpEntry.EnterMoveNextControl = True
        Me.dtpEntry.Location = New System.Drawing.Point(206, 751)
        Me.dtpEntry.Name = "dtpEntry"
        Me.dtpEntry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpEntry.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpEntry.Size = New System.Drawing.Size(138, 20)
        Me.dtpEntry.StyleController = Me.LayoutControlAutoPost
        Me.dtpEntry.TabIndex = 6
        '
        'txtNote
        '
        Me.txtNote.EnterMoveNextControl = True
        Me.txtNote.Location = New System.Drawing.Point(206, 799)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.MaxLength = 250
        Me.txtNote.Size = New System.Drawing.Size(408, 20)
        Me.txtNote.StyleController = Me.LayoutControlAutoPost
        Me.txtNote.TabIndex = 7
        '
        'ckEFT
        '
        Me.ckEFT.EnterMoveNextControl = True
        Me.ckEFT.Location = New System.Drawing.Point(48, 823)
        Me.ckEFT.Name = "ckEFT"
        Me.ckEFT.Properties.Caption = "EFT\ACH Payment (No Physical Check)"
        Me.ckEFT.Size = New System.Drawing.Size(566, 20)
        Me.ckEFT.StyleController = Me.LayoutControlAutoPost
        Me.ckEFT.TabIndex = 10
        '
        'ckMarkNextInsPrinted
        '
        Me.ckMarkNextInsPrinted.EnterMoveNextControl = True
        Me.ckMarkNextInsPrinted.Location = New System.Drawing.Point(48, 847)
        Me.ckMarkNextInsPrinted.Name = "ckMarkNextInsPrinted"
        Me.ckMarkNextInsPrinted.Properties.Caption = "Mark Next Insurance as Printed if Payer Forwarded Claim"
        Me.ckMarkNextInsPrinted.Size = New System.Drawing.Size(566, 20)
        Me.ckMarkNextInsPrinted.StyleController = Me.LayoutControlAutoPost
        Me.ckMarkNextInsPrinted.TabIndex = 11
        '
        'cboPIP
        '
        Me.cboPIP.EnterMoveNextControl = True
        Me.cboPIP.Location = New System.Drawing.Point(800, 751)
        Me.cboPIP.Name = "cboPIP"
        Me.cboPIP.Properties.AllowMouseWheel = False
        Me.cboPIP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPIP.Size = New System.Drawing.Size(99, 20)
        Me.cboPIP.StyleController = Me.LayoutControlAutoPost
        Me.cboPIP.TabIndex = 13
        '
        'cboSIP
        '
        Me.cboSIP.EnterMoveNextControl = True
        Me.cboSIP.Location = New System.Drawing.Point(800, 775)
        Me.cboSIP.Name = "cboSIP"
        Me.cboSIP.Properties.AllowMouseWheel = False
        Me.cboSIP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSIP.Size = New System.Drawing.Size(99, 20)
        Me.cboSIP.StyleController = Me.LayoutControlAutoPost
        Me.cboSIP.TabIndex = 14
        '
        'cboTIP
        '
        Me.cboTIP.EnterMoveNextControl = True
        Me.cboTIP.Location = New System.Drawing.Point(800, 799)
        Me.cboTIP.Name = "cboTIP"
        Me.cboTIP.Properties.AllowMouseWheel = False
        Me.cboTIP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTIP.Size = New System.Drawing.Size(99, 20)
        Me.cboTIP.StyleController = Me.LayoutControlAutoPost
        Me.cboTIP.TabIndex = 14
        '
        'cboPPIP
        '
        Me.cboPPIP.EnterMoveNextControl = True
        Me.cboPPIP.Location = New System.Drawing.Point(1061, 751)
        Me.cboPPIP.Name = "cboPPIP"
        Me.cboPPIP.Properties.AllowMouseWheel = False
        Me.cboPPIP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPPIP.Size = New System.Drawing.Size(66, 20)
        Me.cboPPIP.StyleController = Me.LayoutControlAutoPost
        Me.cboPPIP.TabIndex = 14
        '
        'cboPSIP
        '
        Me.cboPSIP.EnterMoveNextControl = True
        Me.cboPSIP.Location = New System.Drawing.Point(1061, 775)
        Me.cboPSIP.Name = "cboPSIP"
        Me.cboPSIP.Properties.AllowMouseWheel = False
        Me.cboPSIP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPSIP.Size = New System.Drawing.Size(66, 20)
        Me.cboPSIP.StyleController = Me.LayoutControlAutoPost
        Me.cboPSIP.TabIndex = 14
        '
        'cboPTIP
        '
        Me.cboPTIP.EnterMoveNextControl = True
        Me.cboPTIP.Location = New System.Drawing.Point(1061, 799)
        Me.cboPTIP.Name = "cboPTIP"
        Me.cboPTIP.Properties.AllowMouseWheel = False
        Me.cboPTIP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPTIP.Size = New System.Drawing.Size(66, 20)
        Me.cboPTIP.StyleController = Me.LayoutControlAutoPost
        Me.cboPTIP.TabIndex = 14
        '
        'cboWO1
        '
        Me.cboWO1.EnterMoveNextControl = True
        Me.cboWO1.Location = New System.Drawing.Point(800, 823)
        Me.cboWO1.Name = "cboWO1"
        Me.cboWO1.Properties.AllowMouseWheel = False
        Me.cboWO1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboWO1.Size = New System.Drawing.Size(99, 20)
        Me.cboWO1.StyleController = Me.LayoutControlAutoPost
        Me.cboWO1.TabIndex = 14
        '
        'cboWO2
        '
        Me.cboWO2.EnterMoveNextControl = True
        Me.cboWO2.Location = New System.Drawing.Point(1061, 823)
        Me.cboWO2.Name = "cboWO2"
        Me.cboWO2.Properties.AllowMouseWheel = False
        Me.cboWO2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboWO2.Size = New System.Drawing.Size(66, 20)
        Me.cboWO2.StyleController = Me.LayoutControlAutoPost
        Me.cboWO2.TabIndex = 14
        '
        'cboNote1
        '
        Me.cboNote1.EnterMoveNextControl = True
        Me.cboNote1.Location = New System.Drawing.Point(800, 847)
        Me.cboNote1.Name = "cboNote1"
        Me.cboNote1.Properties.AllowMouseWheel = False
        Me.cboNote1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboNote1.Size = New System.Drawing.Size(99, 20)
        Me.cboNote1.StyleController = Me.LayoutControlAutoPost
        Me.cboNote1.TabIndex = 14
        '
        'cboNote2
        '
        Me.cboNote2.EnterMoveNextControl = True
        Me.cboNote2.Location = New System.Drawing.Point(1061, 847)
        Me.cboNote2.Name = "cboNote2"
        Me.cboNote2.Properties.AllowMouseWheel = False
        Me.cboNote2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboNote2.Size = New System.Drawing.Size(66, 20)
        Me.cboNote2.StyleController = Me.LayoutControlAutoPost
        Me.cboNote2.TabIndex = 14
        '
        'cboICB
        '
        Me.cboICB.EnterMoveNextControl = True
        Me.cboICB.Location = New System.Drawing.Point(800, 871)
        Me.cboICB.Name = "cboICB"
        Me.cboICB.Properties.AllowMouseWheel = False
        Me.cboICB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboICB.Size = New System.Drawing.Size(99, 20)
        Me.cboICB.StyleController = Me.LayoutControlAutoPost
        Me.cboICB.TabIndex = 14
        '
        'cboACB
        '
        Me.cboACB.EnterMoveNextControl = True
        Me.cboACB.Location = New System.Drawing.Point(1061, 871)
        Me.cboACB.Name = "cboACB"
        Me.cboACB.Properties.AllowMouseWheel = False
        Me.cboACB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboACB.Size = New System.Drawing.Size(66, 20)
        Me.cboACB.StyleController = Me.LayoutControlAutoPost
        Me.cboACB.TabIndex = 14
        '
        'txtCheckNumber
        '
        Me.txtCheckNumber.EnterMoveNextControl = True
        Me.txtCheckNumber.Location = New System.Drawing.Point(206, 775)
        Me.txtCheckNumber.Name = "txtCheckNumber"
        Me.txtCheckNumber.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCheckNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtCheckNumber.Properties.MaxLength = 50
        Me.txtCheckNumber.Size = New System.Drawing.Size(138, 20)
        Me.txtCheckNumber.StyleController = Me.LayoutControlAutoPost
        Me.txtCheckNumber.TabIndex = 16
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(856, 943)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(284, 22)
        Me.cmdNext.StyleController = Me.LayoutControlAutoPost
        Me.cmdNext.TabIndex = 25
        Me.cmdNext.Text = "Review Payments / Next"
        '
        'cmdPost
        '
        Me.cmdPost.Enabled = False
        Me.cmdPost.Location = New System.Drawing.Point(954, 943)
        Me.cmdPost.Name = "cmdPost"
        Me.cmdPost.Size = New System.Drawing.Size(197, 22)
        Me.cmdPost.StyleController = Me.LayoutControlAutoPost
        Me.cmdPost.TabIndex = 27
        Me.cmdPost.Text = "Post and View Reports"
        '
        'ckAgree
        '
        Me.ckAgree.Location = New System.Drawing.Point(512, 943)
        Me.ckAgree.Name = "ckAgree"
        Me.ckAgree.Properties.Caption = "I have reviewed and agree with all payments and adjustments on this ERA"
        Me.ckAgree.Size = New System.Drawing.Size(438, 20)
        Me.ckAgree.StyleController = Me.LayoutControlAutoPost
        Me.ckAgree.TabIndex = 28
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(24, 943)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(258, 22)
        Me.cmdBack.StyleController = Me.LayoutControlAutoPost
        Me.cmdBack.TabIndex = 29
        Me.cmdBack.Text = "Go Back"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(24, 943)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(283, 22)
        Me.cmdClose.StyleController = Me.LayoutControlAutoPost
        Me.cmdClose.TabIndex = 31
        Me.cmdClose.Text = "Close"
        '
        'cboUserCode
        '
        Me.cboUserCode.EnterMoveNextControl = True
        Me.cboUserCode.Location = New System.Drawing.Point(206, 895)
        Me.cboUserCode.Name = "cboUserCode"
        Me.cboUserCode.Properties.AllowMouseWheel = False
        Me.cboUserCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboUserCode.Size = New System.Drawing.Size(408, 20)
        Me.cboUserCode.StyleController = Me.LayoutControlAutoPost
        Me.cboUserCode.TabIndex = 33
        '
        'cmdExcel
        '
        Me.cmdExcel.Location = New System.Drawing.Point(286, 943)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(222, 22)
        Me.cmdExcel.StyleController = Me.LayoutControlAutoPost
        Me.cmdExcel.TabIndex = 35
        Me.cmdExcel.Text = "Excel"
        '
        'cmdPrintEOB
        '
        Me.cmdPrintEOB.Location = New System.Drawing.Point(575, 943)
        Me.cmdPrintEOB.Name = "cmdPrintEOB"
        Me.cmdPrintEOB.Size = New System.Drawing.Size(277, 22)
        Me.cmdPrintEOB.StyleController = Me.LayoutControlAutoPost
        Me.cmdPrintEOB.TabIndex = 36
        Me.cmdPrintEOB.Text = "Print EOB"
        '
        'cmdChooseAnERA
        '
        Me.cmdChooseAnERA.Location = New System.Drawing.Point(24, 943)
        Me.cmdChooseAnERA.Name = "cmdChooseAnERA"
        Me.cmdChooseAnERA.Size = New System.Drawing.Size(290, 22)
        Me.cmdChooseAnERA.StyleController = Me.LayoutControlAutoPost
        Me.cmdChooseAnERA.TabIndex = 42
        Me.cmdChooseAnERA.Text = "Choose Next ERA"
        '
        'cmdUnpostERAs
        '
        Me.cmdUnpostERAs.Location = New System.Drawing.Point(311, 943)
        Me.cmdUnpostERAs.Name = "cmdUnpostERAs"
        Me.cmdUnpostERAs.Size = New System.Drawing.Size(260, 22)
        Me.cmdUnpostERAs.StyleController = Me.LayoutControlAutoPost
        Me.cmdUnpostERAs.TabIndex = 43
        Me.cmdUnpostERAs.Text = "Unpost ERA(s)"
        '
        'cmdExcelPostHx
        '
        Me.cmdExcelPostHx.Location = New System.Drawing.Point(318, 943)
        Me.cmdExcelPostHx.Name = "cmdExcelPostHx"
        Me.cmdExcelPostHx.Size = New System.Drawing.Size(245, 22)
        Me.cmdExcelPostHx.StyleController = Me.LayoutControlAutoPost
        Me.cmdExcelPostHx.TabIndex = 44
        Me.cmdExcelPostHx.Text = "Excel"
        '
        'ckIgnoreChargeBacks
        '
        Me.ckIgnoreChargeBacks.Location = New System.Drawing.Point(48, 871)
        Me.ckIgnoreChargeBacks.Name = "ckIgnoreChargeBacks"
        Me.ckIgnoreChargeBacks.Properties.Caption = "Ignore Charge Backs and Adjustment Backs"
        Me.ckIgnoreChargeBacks.Size = New System.Drawing.Size(566, 20)
        Me.ckIgnoreChargeBacks.StyleController = Me.LayoutControlAutoPost
        Me.ckIgnoreChargeBacks.TabIndex = 45
        Me.ckIgnoreChargeBacks.Visible = False
        '
        'txtPayType
        '
        Me.txtPayType.Enabled = False
        Me.txtPayType.Location = New System.Drawing.Point(506, 775)
        Me.txtPayType.Name = "txtPayType"
        Me.txtPayType.Size = New System.Drawing.Size(108, 20)
        Me.txtPayType.StyleController = Me.LayoutControlAutoPost
        Me.txtPayType.TabIndex = 46
        '
        'cmdPrintReports
        '
        Me.cmdPrintReports.DropDownControl = Me.PopupMenuForPostReports
        Me.cmdPrintReports.Location = New System.Drawing.Point(829, 943)
        Me.cmdPrintReports.Name = "cmdPrintReports"
        Me.cmdPrintReports.Size = New System.Drawing.Size(322, 22)
        Me.cmdPrintReports.StyleController = Me.LayoutControlAutoPost
        Me.cmdPrintReports.TabIndex = 47
        Me.cmdPrintReports.Text = "Print Reports"
        '
        'PopupMenuForPostReports
        '
        Me.PopupMenuForPostReports.Manager = Me.BarManagerForPostReports
        Me.PopupMenuForPostReports.Name = "PopupMenuForPostReports"
        '
        'BarManagerForPostReports
        '
        Me.BarManagerForPostReports.DockControls.Add(Me.barDockControlTop)
        Me.BarManagerForPostReports.DockControls.Add(Me.barDockControlBottom)
        Me.BarManagerForPostReports.DockControls.Add(Me.barDockControlLeft)
        Me.BarManagerForPostReports.DockControls.Add(Me.barDockControlRight)
        Me.BarManagerForPostReports.Form = Me
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManagerForPostReports
        Me.barDockControlTop.Size = New System.Drawing.Size(1175, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 989)
        Me.barDockControlBottom.Manager = Me.BarManagerForPostReports
        Me.barDockControlBottom.Size = New System.Drawing.Size(1175, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManagerForPostReports
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 989)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1175, 0)
        Me.barDockControlRight.Manager = Me.BarManagerForPostReports
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 989)
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroupAutoPost, Me.lcgCheckDetails})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(1175, 989)
        Me.Root.TextVisible = False
        '
        'TabbedControlGroupAutoPost
        '
        Me.TabbedControlGroupAutoPost.Location = New System.Drawing.Point(0, 176)
        Me.TabbedControlGroupAutoPost.Name = "TabbedControlGroupAutoPost"
        Me.TabbedControlGroupAutoPost.SelectedTabPage = Me.lcgTabCheckDetails
        Me.TabbedControlGroupAutoPost.Size = New System.Drawing.Size(1155, 793)
        Me.TabbedControlGroupAutoPost.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgTabCheckDetails, Me.lcgTabPaymentDetails, Me.lcgTabReports})
        '
        'lcgTabReports
        '
        Me.lcgTabReports.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lblWorkingOn, Me.lblItemsUnableToPost, Me.LayoutControlItem1, Me.LayoutControlItem9, Me.LayoutControlItem13, Me.EmptySpaceItem3, Me.LayoutControlItem14, Me.EmptySpaceItem5})
        Me.lcgTabReports.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabReports.Name = "lcgTabReports"
        Me.lcgTabReports.Size = New System.Drawing.Size(1131, 747)
        Me.lcgTabReports.Text = "3. Run Reports"
        '
        'lblWorkingOn
        '
        Me.lblWorkingOn.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkingOn.AppearanceItemCaption.Options.UseFont = True
        Me.lblWorkingOn.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lblWorkingOn.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblWorkingOn.Location = New System.Drawing.Point(0, 0)
        Me.lblWorkingOn.Name = "lblWorkingOn"
        Me.lblWorkingOn.Size = New System.Drawing.Size(1131, 27)
        Me.lblWorkingOn.Text = "Working on Chart:"
        Me.lblWorkingOn.TextSize = New System.Drawing.Size(154, 23)
        '
        'lblItemsUnableToPost
        '
        Me.lblItemsUnableToPost.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemsUnableToPost.AppearanceItemCaption.Options.UseFont = True
        Me.lblItemsUnableToPost.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lblItemsUnableToPost.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblItemsUnableToPost.Location = New System.Drawing.Point(0, 27)
        Me.lblItemsUnableToPost.Name = "lblItemsUnableToPost"
        Me.lblItemsUnableToPost.Size = New System.Drawing.Size(1131, 29)
        Me.lblItemsUnableToPost.Text = "Results: "
        Me.lblItemsUnableToPost.TextSize = New System.Drawing.Size(154, 25)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.GridPostHistory
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 56)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1131, 640)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.cmdChooseAnERA
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 721)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(294, 26)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.cmdExcelPostHx
        Me.LayoutControlItem13.Location = New System.Drawing.Point(294, 721)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(249, 26)
        Me.LayoutControlItem13.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 696)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(1131, 25)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.cmdPrintReports
        Me.LayoutControlItem14.Location = New System.Drawing.Point(805, 721)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(326, 26)
        Me.LayoutControlItem14.TextVisible = False
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(543, 721)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(262, 26)
        '
        'lcgTabCheckDetails
        '
        Me.lcgTabCheckDetails.ExpandButtonVisible = True
        Me.lcgTabCheckDetails.ExpandOnDoubleClick = True
        Me.lcgTabCheckDetails.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgTabCheckDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgCheckOptions, Me.LayoutControlItem3, Me.LayoutControlItem2, Me.EmptySpaceItem4, Me.LayoutControlItem7, Me.lciNext, Me.LayoutControlItem10})
        Me.lcgTabCheckDetails.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabCheckDetails.Name = "lcgTabCheckDetails"
        Me.lcgTabCheckDetails.Size = New System.Drawing.Size(1131, 747)
        Me.lcgTabCheckDetails.Text = "1. Choose ERA(s)"
        '
        'lcgCheckOptions
        '
        Me.lcgCheckOptions.ExpandButtonVisible = True
        Me.lcgCheckOptions.ExpandOnDoubleClick = True
        Me.lcgCheckOptions.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgCheckOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgTransactionCodes, Me.lcgAutoPostOptions})
        Me.lcgCheckOptions.Location = New System.Drawing.Point(0, 465)
        Me.lcgCheckOptions.Name = "lcgCheckOptions"
        Me.lcgCheckOptions.Size = New System.Drawing.Size(1131, 256)
        Me.lcgCheckOptions.Text = "Defaults and Options"
        '
        'lcgTransactionCodes
        '
        Me.lcgTransactionCodes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciChargeBack, Me.lciNote1, Me.lciWriteOff1, Me.lciTertiaryPaymentCode, Me.lciSecondaryPaymentCode, Me.lciPrimaryPaymentCode, Me.lciPartialPrimary, Me.lciPartialSecondary, Me.lciPartialTertiary, Me.lciWriteOff2, Me.lciNote2, Me.lciAdjBack, Me.EmptySpaceItem1})
        Me.lcgTransactionCodes.Location = New System.Drawing.Point(594, 0)
        Me.lcgTransactionCodes.Name = "lcgTransactionCodes"
        Me.lcgTransactionCodes.Size = New System.Drawing.Size(513, 212)
        Me.lcgTransactionCodes.Text = "Transaction Codes"
        '
        'lciChargeBack
        '
        Me.lciChargeBack.Control = Me.cboICB
        Me.lciChargeBack.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciChargeBack.CustomizationFormText = "LayoutControlItem1"
        Me.lciChargeBack.Location = New System.Drawing.Point(0, 120)
        Me.lciChargeBack.Name = "lciChargeBack"
        Me.lciChargeBack.Size = New System.Drawing.Size(261, 24)
        Me.lciChargeBack.Text = "Charge Back"
        Me.lciChargeBack.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciNote1
        '
        Me.lciNote1.Control = Me.cboNote1
        Me.lciNote1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciNote1.CustomizationFormText = "LayoutControlItem1"
        Me.lciNote1.Location = New System.Drawing.Point(0, 96)
        Me.lciNote1.Name = "lciNote1"
        Me.lciNote1.Size = New System.Drawing.Size(261, 24)
        Me.lciNote1.Text = "Note Code 1"
        Me.lciNote1.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciWriteOff1
        '
        Me.lciWriteOff1.Control = Me.cboWO1
        Me.lciWriteOff1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciWriteOff1.CustomizationFormText = "LayoutControlItem1"
        Me.lciWriteOff1.Location = New System.Drawing.Point(0, 72)
        Me.lciWriteOff1.Name = "lciWriteOff1"
        Me.lciWriteOff1.Size = New System.Drawing.Size(261, 24)
        Me.lciWriteOff1.Text = "Write Off 1"
        Me.lciWriteOff1.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciTertiaryPaymentCode
        '
        Me.lciTertiaryPaymentCode.Control = Me.cboTIP
        Me.lciTertiaryPaymentCode.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciTertiaryPaymentCode.CustomizationFormText = "LayoutControlItem1"
        Me.lciTertiaryPaymentCode.Location = New System.Drawing.Point(0, 48)
        Me.lciTertiaryPaymentCode.Name = "lciTertiaryPaymentCode"
        Me.lciTertiaryPaymentCode.Size = New System.Drawing.Size(261, 24)
        Me.lciTertiaryPaymentCode.Text = "Tertiary Payment"
        Me.lciTertiaryPaymentCode.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciSecondaryPaymentCode
        '
        Me.lciSecondaryPaymentCode.Control = Me.cboSIP
        Me.lciSecondaryPaymentCode.Location = New System.Drawing.Point(0, 24)
        Me.lciSecondaryPaymentCode.Name = "lciSecondaryPaymentCode"
        Me.lciSecondaryPaymentCode.Size = New System.Drawing.Size(261, 24)
        Me.lciSecondaryPaymentCode.Text = "Secondary Payment"
        Me.lciSecondaryPaymentCode.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciPrimaryPaymentCode
        '
        Me.lciPrimaryPaymentCode.Control = Me.cboPIP
        Me.lciPrimaryPaymentCode.Location = New System.Drawing.Point(0, 0)
        Me.lciPrimaryPaymentCode.Name = "lciPrimaryPaymentCode"
        Me.lciPrimaryPaymentCode.Size = New System.Drawing.Size(261, 24)
        Me.lciPrimaryPaymentCode.Text = "Primary Payment"
        Me.lciPrimaryPaymentCode.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciPartialPrimary
        '
        Me.lciPartialPrimary.Control = Me.cboPPIP
        Me.lciPartialPrimary.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPartialPrimary.CustomizationFormText = "LayoutControlItem1"
        Me.lciPartialPrimary.Location = New System.Drawing.Point(261, 0)
        Me.lciPartialPrimary.Name = "lciPartialPrimary"
        Me.lciPartialPrimary.Size = New System.Drawing.Size(228, 24)
        Me.lciPartialPrimary.Text = "Partial Primary Payment"
        Me.lciPartialPrimary.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciPartialSecondary
        '
        Me.lciPartialSecondary.Control = Me.cboPSIP
        Me.lciPartialSecondary.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPartialSecondary.CustomizationFormText = "LayoutControlItem1"
        Me.lciPartialSecondary.Location = New System.Drawing.Point(261, 24)
        Me.lciPartialSecondary.Name = "lciPartialSecondary"
        Me.lciPartialSecondary.Size = New System.Drawing.Size(228, 24)
        Me.lciPartialSecondary.Text = "Partial Secondary Payment"
        Me.lciPartialSecondary.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciPartialTertiary
        '
        Me.lciPartialTertiary.Control = Me.cboPTIP
        Me.lciPartialTertiary.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciPartialTertiary.CustomizationFormText = "LayoutControlItem1"
        Me.lciPartialTertiary.Location = New System.Drawing.Point(261, 48)
        Me.lciPartialTertiary.Name = "lciPartialTertiary"
        Me.lciPartialTertiary.Size = New System.Drawing.Size(228, 24)
        Me.lciPartialTertiary.Text = "Partial Tertiary Payment"
        Me.lciPartialTertiary.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciWriteOff2
        '
        Me.lciWriteOff2.Control = Me.cboWO2
        Me.lciWriteOff2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciWriteOff2.CustomizationFormText = "LayoutControlItem1"
        Me.lciWriteOff2.Location = New System.Drawing.Point(261, 72)
        Me.lciWriteOff2.Name = "lciWriteOff2"
        Me.lciWriteOff2.Size = New System.Drawing.Size(228, 24)
        Me.lciWriteOff2.Text = "Write Off 2"
        Me.lciWriteOff2.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciNote2
        '
        Me.lciNote2.Control = Me.cboNote2
        Me.lciNote2.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciNote2.CustomizationFormText = "LayoutControlItem1"
        Me.lciNote2.Location = New System.Drawing.Point(261, 96)
        Me.lciNote2.Name = "lciNote2"
        Me.lciNote2.Size = New System.Drawing.Size(228, 24)
        Me.lciNote2.Text = "Note Code 2"
        Me.lciNote2.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciAdjBack
        '
        Me.lciAdjBack.Control = Me.cboACB
        Me.lciAdjBack.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAdjBack.CustomizationFormText = "LayoutControlItem1"
        Me.lciAdjBack.Location = New System.Drawing.Point(261, 120)
        Me.lciAdjBack.Name = "lciAdjBack"
        Me.lciAdjBack.Size = New System.Drawing.Size(228, 24)
        Me.lciAdjBack.Text = "Adjustment Charge Back"
        Me.lciAdjBack.TextSize = New System.Drawing.Size(154, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 144)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(489, 24)
        '
        'lcgAutoPostOptions
        '
        Me.lcgAutoPostOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciNote, Me.lciCheckNumber, Me.lciEntryDate, Me.lciPaymentDate, Me.lciEFT, Me.lciMarkSecondaryPrinted, Me.lciUserCode, Me.lciIgnoreChargeBacks, Me.lciPayType})
        Me.lcgAutoPostOptions.Location = New System.Drawing.Point(0, 0)
        Me.lcgAutoPostOptions.Name = "lcgAutoPostOptions"
        Me.lcgAutoPostOptions.Size = New System.Drawing.Size(594, 212)
        Me.lcgAutoPostOptions.Text = "Autopost Options"
        '
        'lciNote
        '
        Me.lciNote.Control = Me.txtNote
        Me.lciNote.Location = New System.Drawing.Point(0, 48)
        Me.lciNote.Name = "lciNote"
        Me.lciNote.Size = New System.Drawing.Size(570, 24)
        Me.lciNote.Text = "Note"
        Me.lciNote.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciCheckNumber
        '
        Me.lciCheckNumber.Control = Me.txtCheckNumber
        Me.lciCheckNumber.Location = New System.Drawing.Point(0, 24)
        Me.lciCheckNumber.Name = "lciCheckNumber"
        Me.lciCheckNumber.Size = New System.Drawing.Size(300, 24)
        Me.lciCheckNumber.Text = "Check Number"
        Me.lciCheckNumber.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciEntryDate
        '
        Me.lciEntryDate.Control = Me.dtpEntry
        Me.lciEntryDate.Location = New System.Drawing.Point(0, 0)
        Me.lciEntryDate.Name = "lciEntryDate"
        Me.lciEntryDate.Size = New System.Drawing.Size(300, 24)
        Me.lciEntryDate.Text = "Payment Entry Date"
        Me.lciEntryDate.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciPaymentDate
        '
        Me.lciPaymentDate.Control = Me.dtpPaymentDate
        Me.lciPaymentDate.Location = New System.Drawing.Point(300, 0)
        Me.lciPaymentDate.Name = "lciPaymentDate"
        Me.lciPaymentDate.Size = New System.Drawing.Size(270, 24)
        Me.lciPaymentDate.Text = "Payment Date"
        Me.lciPaymentDate.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciEFT
        '
        Me.lciEFT.Control = Me.ckEFT
        Me.lciEFT.Location = New System.Drawing.Point(0, 72)
        Me.lciEFT.Name = "lciEFT"
        Me.lciEFT.Size = New System.Drawing.Size(570, 24)
        Me.lciEFT.TextVisible = False
        '
        'lciMarkSecondaryPrinted
        '
        Me.lciMarkSecondaryPrinted.Control = Me.ckMarkNextInsPrinted
        Me.lciMarkSecondaryPrinted.Location = New System.Drawing.Point(0, 96)
        Me.lciMarkSecondaryPrinted.Name = "lciMarkSecondaryPrinted"
        Me.lciMarkSecondaryPrinted.Size = New System.Drawing.Size(570, 24)
        Me.lciMarkSecondaryPrinted.TextVisible = False
        '
        'lciUserCode
        '
        Me.lciUserCode.Control = Me.cboUserCode
        Me.lciUserCode.Location = New System.Drawing.Point(0, 144)
        Me.lciUserCode.Name = "lciUserCode"
        Me.lciUserCode.Size = New System.Drawing.Size(570, 24)
        Me.lciUserCode.Text = "Post ERA As"
        Me.lciUserCode.TextSize = New System.Drawing.Size(154, 13)
        '
        'lciIgnoreChargeBacks
        '
        Me.lciIgnoreChargeBacks.Control = Me.ckIgnoreChargeBacks
        Me.lciIgnoreChargeBacks.Location = New System.Drawing.Point(0, 120)
        Me.lciIgnoreChargeBacks.Name = "lciIgnoreChargeBacks"
        Me.lciIgnoreChargeBacks.Size = New System.Drawing.Size(570, 24)
        Me.lciIgnoreChargeBacks.TextVisible = False
        '
        'lciPayType
        '
        Me.lciPayType.Control = Me.txtPayType
        Me.lciPayType.Location = New System.Drawing.Point(300, 24)
        Me.lciPayType.Name = "lciPayType"
        Me.lciPayType.Size = New System.Drawing.Size(270, 24)
        Me.lciPayType.Text = "Payment Type"
        Me.lciPayType.TextSize = New System.Drawing.Size(154, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.gridERAFiles
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(1131, 465)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cmdClose
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 721)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(287, 26)
        Me.LayoutControlItem2.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(1120, 721)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(11, 26)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.cmdPrintEOB
        Me.LayoutControlItem7.Location = New System.Drawing.Point(551, 721)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(281, 26)
        Me.LayoutControlItem7.TextVisible = False
        '
        'lciNext
        '
        Me.lciNext.Control = Me.cmdNext
        Me.lciNext.Location = New System.Drawing.Point(832, 721)
        Me.lciNext.Name = "lciNext"
        Me.lciNext.Size = New System.Drawing.Size(288, 26)
        Me.lciNext.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.cmdUnpostERAs
        Me.LayoutControlItem10.Location = New System.Drawing.Point(287, 721)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(264, 26)
        Me.LayoutControlItem10.TextVisible = False
        '
        'lcgTabPaymentDetails
        '
        Me.lcgTabPaymentDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciGridPaymentDetails, Me.lciCKAgree, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.lciProgressBar, Me.LayoutControlItem4, Me.lciSomeReasonCodesMissing})
        Me.lcgTabPaymentDetails.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabPaymentDetails.Name = "lcgTabPaymentDetails"
        Me.lcgTabPaymentDetails.Size = New System.Drawing.Size(1131, 747)
        Me.lcgTabPaymentDetails.Text = "2. Review and Approve Payment Details"
        '
        'lciGridPaymentDetails
        '
        Me.lciGridPaymentDetails.Control = Me.gridPaymentDetails
        Me.lciGridPaymentDetails.Location = New System.Drawing.Point(0, 22)
        Me.lciGridPaymentDetails.Name = "lciGridPaymentDetails"
        Me.lciGridPaymentDetails.Size = New System.Drawing.Size(1131, 682)
        Me.lciGridPaymentDetails.TextVisible = False
        '
        'lciCKAgree
        '
        Me.lciCKAgree.Control = Me.ckAgree
        Me.lciCKAgree.Location = New System.Drawing.Point(488, 721)
        Me.lciCKAgree.Name = "lciCKAgree"
        Me.lciCKAgree.Size = New System.Drawing.Size(442, 26)
        Me.lciCKAgree.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.cmdPost
        Me.LayoutControlItem5.Location = New System.Drawing.Point(930, 721)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(201, 26)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.cmdBack
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 721)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(262, 26)
        Me.LayoutControlItem6.TextVisible = False
        '
        'lciProgressBar
        '
        Me.lciProgressBar.Control = Me.ProgressBarLoadingERA
        Me.lciProgressBar.Location = New System.Drawing.Point(0, 0)
        Me.lciProgressBar.Name = "lciProgressBar"
        Me.lciProgressBar.Size = New System.Drawing.Size(1131, 22)
        Me.lciProgressBar.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.cmdExcel
        Me.LayoutControlItem4.Location = New System.Drawing.Point(262, 721)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(226, 26)
        Me.LayoutControlItem4.TextVisible = False
        '
        'lciSomeReasonCodesMissing
        '
        Me.lciSomeReasonCodesMissing.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciSomeReasonCodesMissing.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciSomeReasonCodesMissing.Control = Me.lblSomeAdjCodesMissing
        Me.lciSomeReasonCodesMissing.Location = New System.Drawing.Point(0, 704)
        Me.lciSomeReasonCodesMissing.Name = "lciSomeReasonCodesMissing"
        Me.lciSomeReasonCodesMissing.Size = New System.Drawing.Size(1131, 17)
        Me.lciSomeReasonCodesMissing.TextVisible = False
        '
        'lcgCheckDetails
        '
        Me.lcgCheckDetails.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Enable Multiselect", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgCheckDetails.ExpandButtonVisible = True
        Me.lcgCheckDetails.ExpandOnDoubleClick = True
        Me.lcgCheckDetails.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgCheckDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCheckPanel})
        Me.lcgCheckDetails.Location = New System.Drawing.Point(0, 0)
        Me.lcgCheckDetails.Name = "lcgCheckDetails"
        Me.lcgCheckDetails.Size = New System.Drawing.Size(1155, 176)
        Me.lcgCheckDetails.Text = "Check Details"
        '
        'lciCheckPanel
        '
        Me.lciCheckPanel.Control = Me.pnlCheckImage
        Me.lciCheckPanel.Location = New System.Drawing.Point(0, 0)
        Me.lciCheckPanel.MaxSize = New System.Drawing.Size(0, 130)
        Me.lciCheckPanel.MinSize = New System.Drawing.Size(1, 130)
        Me.lciCheckPanel.Name = "lciCheckPanel"
        Me.lciCheckPanel.Size = New System.Drawing.Size(1131, 130)
        Me.lciCheckPanel.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciCheckPanel.TextVisible = False
        '
        'ToolTipColorReason
        '
        Me.ToolTipColorReason.Appearance.BackColor = System.Drawing.Color.LightYellow
        Me.ToolTipColorReason.Appearance.Options.UseBackColor = True
        Me.ToolTipColorReason.ToolTipType = DevExpress.Utils.ToolTipType.Standard
        '
        'FlyoutPanelMatchBilling
        '
        Me.FlyoutPanelMatchBilling.Controls.Add(Me.FlyoutPanelControlMatchBilling)
        Me.FlyoutPanelMatchBilling.Location = New System.Drawing.Point(1030, 75)
        Me.FlyoutPanelMatchBilling.Name = "FlyoutPanelMatchBilling"
        Me.FlyoutPanelMatchBilling.OwnerControl = Me.gridPaymentDetails
        Me.FlyoutPanelMatchBilling.Size = New System.Drawing.Size(854, 448)
        Me.FlyoutPanelMatchBilling.TabIndex = 1
        '
        'FlyoutPanelControlMatchBilling
        '
        Me.FlyoutPanelControlMatchBilling.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlyoutPanelControlMatchBilling.Controls.Add(Me.LayoutControlFindMatch)
        Me.FlyoutPanelControlMatchBilling.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControlMatchBilling.FlyoutPanel = Me.FlyoutPanelMatchBilling
        Me.FlyoutPanelControlMatchBilling.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControlMatchBilling.Name = "FlyoutPanelControlMatchBilling"
        Me.FlyoutPanelControlMatchBilling.Size = New System.Drawing.Size(854, 448)
        Me.FlyoutPanelControlMatchBilling.TabIndex = 0
        '
        'LayoutControlFindMatch
        '
        Me.LayoutControlFindMatch.Controls.Add(Me.lupBilling)
        Me.LayoutControlFindMatch.Controls.Add(Me.lupPatient)
        Me.LayoutControlFindMatch.Controls.Add(Me.cmdCancelFindBilling)
        Me.LayoutControlFindMatch.Controls.Add(Me.cmdOKFindBilling)
        Me.LayoutControlFindMatch.Controls.Add(Me.gridMatchBills)
        Me.LayoutControlFindMatch.Controls.Add(Me.txtPatientName)
        Me.LayoutControlFindMatch.Controls.Add(Me.txtInsID)
        Me.LayoutControlFindMatch.Controls.Add(Me.txtCLP01)
        Me.LayoutControlFindMatch.Controls.Add(Me.txtCharges)
        Me.LayoutControlFindMatch.Controls.Add(Me.ckIncludeZero)
        Me.LayoutControlFindMatch.Controls.Add(Me.txtPatientSelected)
        Me.LayoutControlFindMatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlFindMatch.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControlFindMatch.Name = "LayoutControlFindMatch"
        Me.LayoutControlFindMatch.Root = Me.lcgMatchBillingMain
        Me.LayoutControlFindMatch.Size = New System.Drawing.Size(850, 444)
        Me.LayoutControlFindMatch.TabIndex = 12
        Me.LayoutControlFindMatch.Text = "LayoutControl1"
        '
        'lupBilling
        '
        Me.lupBilling.Location = New System.Drawing.Point(464, 68)
        Me.lupBilling.Name = "lupBilling"
        Me.lupBilling.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupBilling.Properties.NullText = ""
        Me.lupBilling.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupBilling.Size = New System.Drawing.Size(144, 20)
        Me.lupBilling.StyleController = Me.LayoutControlFindMatch
        Me.lupBilling.TabIndex = 14
        '
        'lupPatient
        '
        Me.lupPatient.EnterMoveNextControl = True
        Me.lupPatient.Location = New System.Drawing.Point(464, 44)
        Me.lupPatient.Name = "lupPatient"
        Me.lupPatient.Properties.AllowMouseWheel = False
        Me.lupPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPatient.Properties.NullText = ""
        Me.lupPatient.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter
        Me.lupPatient.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupPatient.Size = New System.Drawing.Size(144, 20)
        Me.lupPatient.StyleController = Me.LayoutControlFindMatch
        Me.lupPatient.TabIndex = 3
        '
        'cmdCancelFindBilling
        '
        Me.cmdCancelFindBilling.Location = New System.Drawing.Point(12, 410)
        Me.cmdCancelFindBilling.Name = "cmdCancelFindBilling"
        Me.cmdCancelFindBilling.Size = New System.Drawing.Size(391, 22)
        Me.cmdCancelFindBilling.StyleController = Me.LayoutControlFindMatch
        Me.cmdCancelFindBilling.TabIndex = 7
        Me.cmdCancelFindBilling.Text = "Cancel"
        '
        'cmdOKFindBilling
        '
        Me.cmdOKFindBilling.Location = New System.Drawing.Point(407, 410)
        Me.cmdOKFindBilling.Name = "cmdOKFindBilling"
        Me.cmdOKFindBilling.Size = New System.Drawing.Size(431, 22)
        Me.cmdOKFindBilling.StyleController = Me.LayoutControlFindMatch
        Me.cmdOKFindBilling.TabIndex = 4
        Me.cmdOKFindBilling.Text = "OK"
        '
        'gridMatchBills
        '
        Me.gridMatchBills.Location = New System.Drawing.Point(24, 160)
        Me.gridMatchBills.MainView = Me.viewMatchBills
        Me.gridMatchBills.Name = "gridMatchBills"
        Me.gridMatchBills.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.lupBillingDetailLines})
        Me.gridMatchBills.Size = New System.Drawing.Size(802, 234)
        Me.gridMatchBills.TabIndex = 0
        Me.gridMatchBills.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewMatchBills})
        '
        'viewMatchBills
        '
        Me.viewMatchBills.GridControl = Me.gridMatchBills
        Me.viewMatchBills.Name = "viewMatchBills"
        Me.viewMatchBills.OptionsCustomization.AllowSort = False
        Me.viewMatchBills.OptionsView.ColumnAutoWidth = False
        Me.viewMatchBills.OptionsView.ShowGroupPanel = False
        '
        'lupBillingDetailLines
        '
        Me.lupBillingDetailLines.AllowMouseWheel = False
        Me.lupBillingDetailLines.AutoHeight = False
        Me.lupBillingDetailLines.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupBillingDetailLines.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lupBillingDetailLines.Name = "lupBillingDetailLines"
        Me.lupBillingDetailLines.NullText = "--- Select Matching Procedure Line ---"
        Me.lupBillingDetailLines.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoSearch
        '
        'txtPatientName
        '
        Me.txtPatientName.Location = New System.Drawing.Point(94, 44)
        Me.txtPatientName.Name = "txtPatientName"
        Me.txtPatientName.Properties.ReadOnly = True
        Me.txtPatientName.Size = New System.Drawing.Size(272, 20)
        Me.txtPatientName.StyleController = Me.LayoutControlFindMatch
        Me.txtPatientName.TabIndex = 8
        '
        'txtInsID
        '
        Me.txtInsID.Location = New System.Drawing.Point(94, 92)
        Me.txtInsID.Name = "txtInsID"
        Me.txtInsID.Properties.ReadOnly = True
        Me.txtInsID.Size = New System.Drawing.Size(95, 20)
        Me.txtInsID.StyleController = Me.LayoutControlFindMatch
        Me.txtInsID.TabIndex = 9
        '
        'txtCLP01
        '
        Me.txtCLP01.Location = New System.Drawing.Point(94, 68)
        Me.txtCLP01.Name = "txtCLP01"
        Me.txtCLP01.Properties.ReadOnly = True
        Me.txtCLP01.Size = New System.Drawing.Size(272, 20)
        Me.txtCLP01.StyleController = Me.LayoutControlFindMatch
        Me.txtCLP01.TabIndex = 10
        '
        'txtCharges
        '
        Me.txtCharges.Location = New System.Drawing.Point(263, 92)
        Me.txtCharges.Name = "txtCharges"
        Me.txtCharges.Properties.ReadOnly = True
        Me.txtCharges.Size = New System.Drawing.Size(103, 20)
        Me.txtCharges.StyleController = Me.LayoutControlFindMatch
        Me.txtCharges.TabIndex = 11
        '
        'ckIncludeZero
        '
        Me.ckIncludeZero.EnterMoveNextControl = True
        Me.ckIncludeZero.Location = New System.Drawing.Point(394, 92)
        Me.ckIncludeZero.Name = "ckIncludeZero"
        Me.ckIncludeZero.Properties.Caption = "Include Negative and Zero Balance Bills"
        Me.ckIncludeZero.Size = New System.Drawing.Size(432, 20)
        Me.ckIncludeZero.StyleController = Me.LayoutControlFindMatch
        Me.ckIncludeZero.TabIndex = 12
        '
        'txtPatientSelected
        '
        Me.txtPatientSelected.Location = New System.Drawing.Point(612, 44)
        Me.txtPatientSelected.Name = "txtPatientSelected"
        Me.txtPatientSelected.Properties.ReadOnly = True
        Me.txtPatientSelected.Size = New System.Drawing.Size(214, 20)
        Me.txtPatientSelected.StyleController = Me.LayoutControlFindMatch
        Me.txtPatientSelected.TabIndex = 13
        '
        'lcgMatchBillingMain
        '
        Me.lcgMatchBillingMain.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgMatchBillingMain.GroupBordersVisible = False
        Me.lcgMatchBillingMain.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgInfoInERA, Me.lcgInfoInPhx, Me.lcgMatch, Me.LayoutControlItem12, Me.LayoutControlItem11})
        Me.lcgMatchBillingMain.Name = "lcgMatchBillingMain"
        Me.lcgMatchBillingMain.Size = New System.Drawing.Size(850, 444)
        Me.lcgMatchBillingMain.TextVisible = False
        '
        'lcgInfoInERA
        '
        Me.lcgInfoInERA.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPatientName, Me.lciInsuranceID, Me.lciCharges, Me.lciChart})
        Me.lcgInfoInERA.Location = New System.Drawing.Point(0, 0)
        Me.lcgInfoInERA.Name = "lcgInfoInERA"
        Me.lcgInfoInERA.Size = New System.Drawing.Size(370, 116)
        Me.lcgInfoInERA.Text = "Information from ERA"
        '
        'lciPatientName
        '
        Me.lciPatientName.Control = Me.txtPatientName
        Me.lciPatientName.Location = New System.Drawing.Point(0, 0)
        Me.lciPatientName.Name = "lciPatientName"
        Me.lciPatientName.Size = New System.Drawing.Size(346, 24)
        Me.lciPatientName.Text = "Patient Name"
        Me.lciPatientName.TextSize = New System.Drawing.Size(66, 13)
        '
        'lciInsuranceID
        '
        Me.lciInsuranceID.Control = Me.txtInsID
        Me.lciInsuranceID.Location = New System.Drawing.Point(0, 48)
        Me.lciInsuranceID.Name = "lciInsuranceID"
        Me.lciInsuranceID.Size = New System.Drawing.Size(169, 24)
        Me.lciInsuranceID.Text = "Insurance ID"
        Me.lciInsuranceID.TextSize = New System.Drawing.Size(66, 13)
        '
        'lciCharges
        '
        Me.lciCharges.Control = Me.txtCharges
        Me.lciCharges.Location = New System.Drawing.Point(169, 48)
        Me.lciCharges.Name = "lciCharges"
        Me.lciCharges.Size = New System.Drawing.Size(177, 24)
        Me.lciCharges.Text = "Charges"
        Me.lciCharges.TextSize = New System.Drawing.Size(66, 13)
        '
        'lciChart
        '
        Me.lciChart.Control = Me.txtCLP01
        Me.lciChart.Location = New System.Drawing.Point(0, 24)
        Me.lciChart.Name = "lciChart"
        Me.lciChart.Size = New System.Drawing.Size(346, 24)
        Me.lciChart.Text = "Chart"
        Me.lciChart.TextSize = New System.Drawing.Size(66, 13)
        '
        'lcgInfoInPhx
        '
        Me.lcgInfoInPhx.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcilMatchPatient, Me.lciBilling, Me.lciPatientSelected, Me.lciCkIncludeZero, Me.EmptySpaceItem2})
        Me.lcgInfoInPhx.Location = New System.Drawing.Point(370, 0)
        Me.lcgInfoInPhx.Name = "lcgInfoInPhx"
        Me.lcgInfoInPhx.Size = New System.Drawing.Size(460, 116)
        Me.lcgInfoInPhx.Text = "Select Billing in Phoenix"
        '
        'lcilMatchPatient
        '
        Me.lcilMatchPatient.Control = Me.lupPatient
        Me.lcilMatchPatient.Location = New System.Drawing.Point(0, 0)
        Me.lcilMatchPatient.Name = "lcilMatchPatient"
        Me.lcilMatchPatient.Size = New System.Drawing.Size(218, 24)
        Me.lcilMatchPatient.Text = "Select Patient"
        Me.lcilMatchPatient.TextSize = New System.Drawing.Size(66, 13)
        '
        'lciBilling
        '
        Me.lciBilling.Control = Me.lupBilling
        Me.lciBilling.Location = New System.Drawing.Point(0, 24)
        Me.lciBilling.Name = "lciBilling"
        Me.lciBilling.Size = New System.Drawing.Size(218, 24)
        Me.lciBilling.Text = "Select Bill"
        Me.lciBilling.TextSize = New System.Drawing.Size(66, 13)
        '
        'lciPatientSelected
        '
        Me.lciPatientSelected.Control = Me.txtPatientSelected
        Me.lciPatientSelected.Location = New System.Drawing.Point(218, 0)
        Me.lciPatientSelected.Name = "lciPatientSelected"
        Me.lciPatientSelected.Size = New System.Drawing.Size(218, 24)
        Me.lciPatientSelected.Text = "Patient Selected"
        Me.lciPatientSelected.TextVisible = False
        '
        'lciCkIncludeZero
        '
        Me.lciCkIncludeZero.Control = Me.ckIncludeZero
        Me.lciCkIncludeZero.Location = New System.Drawing.Point(0, 48)
        Me.lciCkIncludeZero.Name = "lciCkIncludeZero"
        Me.lciCkIncludeZero.Size = New System.Drawing.Size(436, 24)
        Me.lciCkIncludeZero.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(218, 24)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(218, 24)
        '
        'lcgMatch
        '
        Me.lcgMatch.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciERAInfoGrid})
        Me.lcgMatch.Location = New System.Drawing.Point(0, 116)
        Me.lcgMatch.Name = "lcgMatch"
        Me.lcgMatch.Size = New System.Drawing.Size(830, 282)
        Me.lcgMatch.Text = "Match Payments to Charges in Phoenix"
        '
        'lciERAInfoGrid
        '
        Me.lciERAInfoGrid.Control = Me.gridMatchBills
        Me.lciERAInfoGrid.Location = New System.Drawing.Point(0, 0)
        Me.lciERAInfoGrid.Name = "lciERAInfoGrid"
        Me.lciERAInfoGrid.Size = New System.Drawing.Size(806, 238)
        Me.lciERAInfoGrid.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.cmdOKFindBilling
        Me.LayoutControlItem12.Location = New System.Drawing.Point(395, 398)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(435, 26)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.cmdCancelFindBilling
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 398)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(395, 26)
        Me.LayoutControlItem11.TextVisible = False
        '
        'toolTipWhoUnposted
        '
        Me.toolTipWhoUnposted.Appearance.BackColor = System.Drawing.Color.LightYellow
        Me.toolTipWhoUnposted.Appearance.Options.UseBackColor = True
        Me.toolTipWhoUnposted.ToolTipType = DevExpress.Utils.ToolTipType.Standard
        '
        'frmERAAutoPost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1175, 989)
        Me.Controls.Add(Me.LayoutControlAutoPost)
        Me.Controls.Add(Me.FlyoutPanelMatchBilling)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmERAAutoPost"
        Me.Text = "ERA Auto Post"
        CType(Me.LayoutControlAutoPost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlAutoPost.ResumeLayout(False)
        CType(Me.GridPostHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewPostHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarLoadingERA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCheckImage.ResumeLayout(False)
        Me.pnlCheckImage.PerformLayout()
        CType(Me.gridERAFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewERAFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoMatchBillLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpPaymentDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpPaymentDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpEntry.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpEntry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckEFT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckMarkNextInsPrinted.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPIP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSIP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTIP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPPIP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPSIP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPTIP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWO1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWO2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNote1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNote2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboICB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboACB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCheckNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAgree.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUserCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIgnoreChargeBacks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenuForPostReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManagerForPostReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroupAutoPost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTabReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWorkingOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItemsUnableToPost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTabCheckDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCheckOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTransactionCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciChargeBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNote1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWriteOff1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTertiaryPaymentCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSecondaryPaymentCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPrimaryPaymentCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPartialPrimary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPartialSecondary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPartialTertiary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWriteOff2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNote2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdjBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAutoPostOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCheckNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEntryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPaymentDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEFT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMarkSecondaryPrinted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUserCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIgnoreChargeBacks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPayType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTabPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGridPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCKAgree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSomeReasonCodesMissing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCheckDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCheckPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlyoutPanelMatchBilling, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelMatchBilling.ResumeLayout(False)
        CType(Me.FlyoutPanelControlMatchBilling, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControlMatchBilling.ResumeLayout(False)
        CType(Me.LayoutControlFindMatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlFindMatch.ResumeLayout(False)
        CType(Me.lupBilling.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMatchBills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewMatchBills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupBillingDetailLines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPatientName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCLP01.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharges.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIncludeZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPatientSelected.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgMatchBillingMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgInfoInERA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPatientName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsuranceID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgInfoInPhx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcilMatchPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBilling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPatientSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCkIncludeZero, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgMatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciERAInfoGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
