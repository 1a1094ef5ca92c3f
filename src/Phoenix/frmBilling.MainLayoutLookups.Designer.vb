Partial Class frmBilling
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        CType(Me.lciBillCreatedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCoPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFacility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBillingCat1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBillingCat2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTransmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAccountingSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSeconaryBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimaryPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAdjutments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimaryBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciITertiaryBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBillingBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAccountBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatientBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatientPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabsDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgInsurances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPrimary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryIssueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciClaimNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAuthorization, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimaryInsuranceType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSubscriberRelationship, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimarySubscriberIs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryAutoBill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCasePrimaryGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimaryPlanName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAcceptAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimaryClaimFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPriCCN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimarySubscriberGuarantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimarySubscriberPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimaryIns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSecondary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondarySubscriberIs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondarySubscriberRelationship, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryClaimNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecAutoReady, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseSecIssueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryAuthorization, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryCCN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecodaryMSPReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimaryPlanName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryAcceptAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryClaimFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondarySubscriberGuarantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondarySubscriberPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecondaryIns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTertiary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryAuthorization, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryIssueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryClaimNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiarySubscriberRelationship, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiarySubscriberIs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryInsType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTerCkAutoReady, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryCCN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrimaryPlanName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryAcceptAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryClaimFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiarySubscriberGuarantor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiarySubscriberPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTertiaryIns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgChargesAndPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSplitDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgBillOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgBillingDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseClaimDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgClaimInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMonthsTreated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseFamilyPlanning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAccidentState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseBenefitsAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseReleaseOfInformationAuthorized, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAccidentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEPSDT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmploymentStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStudentStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSpecialProgramCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReturnToWorkType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseConditionCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBirthWeightUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBirthWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAssociations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReferringProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSupervisingProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOperatingProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPurchasedServiceProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOrderingProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaseEmployer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgBillingHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBillingHx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCaseSecAutoBill.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCaseTerAutoBill.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BehaviorDragDropRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuDetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barDetailGridRightClick, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'layoutcontrolMain
        '
        Me.layoutcontrolMain.Controls.Add(Me.lupPrimarySubscriberGuarantor)
        Me.layoutcontrolMain.Controls.Add(Me.lupPrimarySubscriberPatient)
        Me.layoutcontrolMain.Controls.Add(Me.lupPrimaryInsurance)
        Me.layoutcontrolMain.Controls.Add(Me.lupSecondarySubscriberGuarantor)
        Me.layoutcontrolMain.Controls.Add(Me.lupSecondarySubscriberPatient)
        Me.layoutcontrolMain.Controls.Add(Me.lupSecondaryInsurance)
        Me.layoutcontrolMain.Controls.Add(Me.lupTertiarySubscriberPatient)
        Me.layoutcontrolMain.Controls.Add(Me.lupTertiaryInsurance)
        Me.layoutcontrolMain.Controls.Add(Me.lupReferringProvider)
        Me.layoutcontrolMain.Controls.Add(Me.lupSupervisingProvider)
        Me.layoutcontrolMain.Controls.Add(Me.lupPCP)
        Me.layoutcontrolMain.Controls.Add(Me.lupOperatingProvider)
        Me.layoutcontrolMain.Controls.Add(Me.lupPurchasedServicesProvider)
        Me.layoutcontrolMain.Controls.Add(Me.lupOrderingProvider)
        Me.layoutcontrolMain.Controls.Add(Me.lupEmployer)
        Me.layoutcontrolMain.Controls.Add(Me.lupAttorney)
        Me.layoutcontrolMain.Controls.Add(Me.lupTertiarySubscriberGuarantor)
        Me.layoutcontrolMain.Controls.Add(Me.GridHx)
        Me.layoutcontrolMain.Controls.Add(Me.lupCase)
        Me.layoutcontrolMain.Controls.Add(Me.lupBillingCat1)
        Me.layoutcontrolMain.Controls.Add(Me.lupBillingCat2)
        Me.layoutcontrolMain.Controls.Add(Me.lupFacility)
        Me.layoutcontrolMain.Controls.Add(Me.lupLocation)
        Me.layoutcontrolMain.Controls.Add(Me.lupPatient)
        Me.layoutcontrolMain.Controls.Add(Me.lupProvider)
        Me.layoutcontrolMain.Controls.Add(Me.tknDxCodes)
        Me.layoutcontrolMain.Controls.Add(Me.flyDX)
        Me.layoutcontrolMain.Controls.Add(Me.ckBillPatient)
        Me.layoutcontrolMain.Controls.Add(Me.cmdClose)
        Me.layoutcontrolMain.Controls.Add(Me.cmdPrint)
        Me.layoutcontrolMain.Controls.Add(Me.cmdSave)
        Me.layoutcontrolMain.Controls.Add(Me.txtBillHXTert)
        Me.layoutcontrolMain.Controls.Add(Me.txtBillHxPat)
        Me.layoutcontrolMain.Controls.Add(Me.txtBillHxSec)
        Me.layoutcontrolMain.Controls.Add(Me.txtBillHxPri)
        Me.layoutcontrolMain.Controls.Add(Me.cmdNew)
        Me.layoutcontrolMain.Controls.Add(Me.txtPatientBalance)
        Me.layoutcontrolMain.Controls.Add(Me.txtPrimaryBalance)
        Me.layoutcontrolMain.Controls.Add(Me.txtBillingBalance)
        Me.layoutcontrolMain.Controls.Add(Me.txtAccountBalance)
        Me.layoutcontrolMain.Controls.Add(Me.cmdTransmit)
        Me.layoutcontrolMain.Controls.Add(Me.txtBilling)
        Me.layoutcontrolMain.Controls.Add(Me.txtPatientPayments)
        Me.layoutcontrolMain.Controls.Add(Me.txtPrimaryPayments)
        Me.layoutcontrolMain.Controls.Add(Me.txtSecondaryPayments)
        Me.layoutcontrolMain.Controls.Add(Me.txtTertiaryPayments)
        Me.layoutcontrolMain.Controls.Add(Me.txtAdjustments)
        Me.layoutcontrolMain.Controls.Add(Me.txtCharges)
        Me.layoutcontrolMain.Controls.Add(Me.dtpBillCreatedDate)
        Me.layoutcontrolMain.Controls.Add(Me.txtSecondaryBalance)
        Me.layoutcontrolMain.Controls.Add(Me.txtTertiaryBalance)
        Me.layoutcontrolMain.Controls.Add(Me.txtCoPay)
        Me.layoutcontrolMain.Controls.Add(Me.cboPrimaryStatus)
        Me.layoutcontrolMain.Controls.Add(Me.cboSecondaryStatus)
        Me.layoutcontrolMain.Controls.Add(Me.cboTertiaryStatus)
        Me.layoutcontrolMain.Controls.Add(Me.dtpPrimaryIssueDate)
        Me.layoutcontrolMain.Controls.Add(Me.txtPrimaryClaimNumber)
        Me.layoutcontrolMain.Controls.Add(Me.txtPrimaryAuth)
        Me.layoutcontrolMain.Controls.Add(Me.lupPrimaryInsType)
        Me.layoutcontrolMain.Controls.Add(Me.txtPrimaryID)
        Me.layoutcontrolMain.Controls.Add(Me.cboPrimarySubscriberRelationship)
        Me.layoutcontrolMain.Controls.Add(Me.cboPrimarySubscriberIs)
        Me.layoutcontrolMain.Controls.Add(Me.dtpPrimaryExpiration)
        Me.layoutcontrolMain.Controls.Add(Me.txtPrimaryGroupID)
        Me.layoutcontrolMain.Controls.Add(Me.ckPrimaryAutoReady)
        Me.layoutcontrolMain.Controls.Add(Me.txtPrimaryGroupName)
        Me.layoutcontrolMain.Controls.Add(Me.cboPrimaryAcceptAssignment)
        Me.layoutcontrolMain.Controls.Add(Me.cboPrimaryClaimFrequency)
        Me.layoutcontrolMain.Controls.Add(Me.txtPrimaryCCN)
        Me.layoutcontrolMain.Controls.Add(Me.cboSecondarySubscriberIs)
        Me.layoutcontrolMain.Controls.Add(Me.txtSecondaryGroupID)
        Me.layoutcontrolMain.Controls.Add(Me.cboSecondarySubscriberRelationship)
        Me.layoutcontrolMain.Controls.Add(Me.lupSecondaryInsType)
        Me.layoutcontrolMain.Controls.Add(Me.txtSecondaryClaimNumber)
        Me.layoutcontrolMain.Controls.Add(Me.ckSecondaryAutoReady)
        Me.layoutcontrolMain.Controls.Add(Me.txtSecondaryID)
        Me.layoutcontrolMain.Controls.Add(Me.txtSecondaryGroupName)
        Me.layoutcontrolMain.Controls.Add(Me.dtpSecondaryIssueDate)
        Me.layoutcontrolMain.Controls.Add(Me.dtpSecondaryExpiration)
        Me.layoutcontrolMain.Controls.Add(Me.txtSecondaryAuth)
        Me.layoutcontrolMain.Controls.Add(Me.txtSecondaryCCN)
        Me.layoutcontrolMain.Controls.Add(Me.lupMSPReason)
        Me.layoutcontrolMain.Controls.Add(Me.cboSecondaryAcceptAssignment)
        Me.layoutcontrolMain.Controls.Add(Me.cboSecondaryClaimFrequency)
        Me.layoutcontrolMain.Controls.Add(Me.flxClaimDates)
        Me.layoutcontrolMain.Controls.Add(Me.udMonthsTreated)
        Me.layoutcontrolMain.Controls.Add(Me.chkFamilyPlanning)
        Me.layoutcontrolMain.Controls.Add(Me.txtAccidentState)
        Me.layoutcontrolMain.Controls.Add(Me.cboBenefitsAssignmentIndicator)
        Me.layoutcontrolMain.Controls.Add(Me.cboReleaseOfInformationAuthorized)
        Me.layoutcontrolMain.Controls.Add(Me.cboAccidentType)
        Me.layoutcontrolMain.Controls.Add(Me.cboEPSDT)
        Me.layoutcontrolMain.Controls.Add(Me.cboEmploymentStatus)
        Me.layoutcontrolMain.Controls.Add(Me.cboStudentStatus)
        Me.layoutcontrolMain.Controls.Add(Me.cboSpecialProgramCode)
        Me.layoutcontrolMain.Controls.Add(Me.cboReturnToWorkType)
        Me.layoutcontrolMain.Controls.Add(Me.tknSpinalConditionCodes)
        Me.layoutcontrolMain.Controls.Add(Me.cboBirthWeightUnits)
        Me.layoutcontrolMain.Controls.Add(Me.txtBirthWeight)
        Me.layoutcontrolMain.Controls.Add(Me.txtTertiaryID)
        Me.layoutcontrolMain.Controls.Add(Me.dtpTertiaryExpiration)
        Me.layoutcontrolMain.Controls.Add(Me.txtTertiaryAuth)
        Me.layoutcontrolMain.Controls.Add(Me.dtpTertiaryIssueDate)
        Me.layoutcontrolMain.Controls.Add(Me.txtTertiaryClaimNumber)
        Me.layoutcontrolMain.Controls.Add(Me.cboTertiarySubscriberRelationship)
        Me.layoutcontrolMain.Controls.Add(Me.cboTertiarySubscriberIs)
        Me.layoutcontrolMain.Controls.Add(Me.lupTertiaryInsType)
        Me.layoutcontrolMain.Controls.Add(Me.ckTertiaryAutoReady)
        Me.layoutcontrolMain.Controls.Add(Me.txtTertiaryCCN)
        Me.layoutcontrolMain.Controls.Add(Me.cboTertiaryAcceptAssignment)
        Me.layoutcontrolMain.Controls.Add(Me.txtTertiaryGroupID)
        Me.layoutcontrolMain.Controls.Add(Me.txtTertiaryGroupName)
        Me.layoutcontrolMain.Controls.Add(Me.cboTertiaryClaimFrequency)
        Me.layoutcontrolMain.Controls.Add(Me.cmdReadyPrimary)
        Me.layoutcontrolMain.Controls.Add(Me.cmdReadySecondary)
        Me.layoutcontrolMain.Controls.Add(Me.cmdReadyTertiary)
        Me.layoutcontrolMain.Controls.Add(Me.cboPrimaryPlanName)
        Me.layoutcontrolMain.Controls.Add(Me.cboPrimaryPlanName1)
        Me.layoutcontrolMain.Controls.Add(Me.cboPrimaryPlanName2)
        Me.layoutcontrolMain.Controls.Add(Me.splitDetails)
        Me.layoutcontrolMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutcontrolMain.Location = New System.Drawing.Point(0, 0)
        Me.layoutcontrolMain.Name = "layoutcontrolMain"
        Me.layoutcontrolMain.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1282, 495, 649, 400))
        Me.layoutcontrolMain.OptionsFocus.AllowFocusControlOnActivatedTabPage = True
        Me.layoutcontrolMain.OptionsFocus.AllowFocusGroups = False
        Me.layoutcontrolMain.Root = Me.lcgRoot
        Me.layoutcontrolMain.Size = New System.Drawing.Size(1098, 941)
        Me.layoutcontrolMain.TabIndex = 0
        Me.layoutcontrolMain.Text = "LayoutControl1"
        '
        'lupPrimarySubscriberGuarantor
        '
        Me.lupPrimarySubscriberGuarantor.EnterMoveNextControl = True
        Me.lupPrimarySubscriberGuarantor.FriendlyName = "Primary Subscriber Guarantor"
        Me.lupPrimarySubscriberGuarantor.Location = New System.Drawing.Point(176, 434)
        Me.lupPrimarySubscriberGuarantor.MenuManager = Me.barXmitStatements
        Me.lupPrimarySubscriberGuarantor.Name = "lupPrimarySubscriberGuarantor"
        Me.lupPrimarySubscriberGuarantor.Properties.AllowMouseWheel = False
        Me.lupPrimarySubscriberGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPrimarySubscriberGuarantor.Properties.NullText = ""
        Me.lupPrimarySubscriberGuarantor.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupPrimarySubscriberGuarantor.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupPrimarySubscriberGuarantor.RefreshDataSourceAction = Nothing
        Me.lupPrimarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupPrimarySubscriberGuarantor.ShowEditButton = False
        Me.lupPrimarySubscriberGuarantor.ShowInsertButton = False
        Me.lupPrimarySubscriberGuarantor.Size = New System.Drawing.Size(170, 20)
        Me.lupPrimarySubscriberGuarantor.StyleController = Me.layoutcontrolMain
        Me.lupPrimarySubscriberGuarantor.TabIndex = 237
        '
        'barXmitStatements
        '
        Me.barXmitStatements.DockControls.Add(Me.BarDockControl13)
        Me.barXmitStatements.DockControls.Add(Me.BarDockControl14)
        Me.barXmitStatements.DockControls.Add(Me.BarDockControl15)
        Me.barXmitStatements.DockControls.Add(Me.BarDockControl16)
        Me.barXmitStatements.Form = Me
        Me.barXmitStatements.MaxItemId = 17
        '
        'BarDockControl13
        '
        Me.BarDockControl13.CausesValidation = False
        Me.BarDockControl13.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl13.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl13.Manager = Me.barXmitStatements
        Me.BarDockControl13.Size = New System.Drawing.Size(1098, 0)
        '
        'BarDockControl14
        '
        Me.BarDockControl14.CausesValidation = False
        Me.BarDockControl14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl14.Location = New System.Drawing.Point(0, 941)
        Me.BarDockControl14.Manager = Me.barXmitStatements
        Me.BarDockControl14.Size = New System.Drawing.Size(1098, 0)
        '
        'BarDockControl15
        '
        Me.BarDockControl15.CausesValidation = False
        Me.BarDockControl15.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl15.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl15.Manager = Me.barXmitStatements
        Me.BarDockControl15.Size = New System.Drawing.Size(0, 941)
        '
        'BarDockControl16
        '
        Me.BarDockControl16.CausesValidation = False
        Me.BarDockControl16.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl16.Location = New System.Drawing.Point(1098, 0)
        Me.BarDockControl16.Manager = Me.barXmitStatements
        Me.BarDockControl16.Size = New System.Drawing.Size(0, 941)
        '
        'lupPrimarySubscriberPatient
        '
        Me.lupPrimarySubscriberPatient.EnterMoveNextControl = True
        Me.lupPrimarySubscriberPatient.FriendlyName = "Primary Subscriber Patient"
        Me.lupPrimarySubscriberPatient.Location = New System.Drawing.Point(490, 434)
        Me.lupPrimarySubscriberPatient.MenuManager = Me.barXmitStatements
        Me.lupPrimarySubscriberPatient.Name = "lupPrimarySubscriberPatient"
        Me.lupPrimarySubscriberPatient.Properties.AllowMouseWheel = False
        Me.lupPrimarySubscriberPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPrimarySubscriberPatient.Properties.NullText = ""
        Me.lupPrimarySubscriberPatient.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupPrimarySubscriberPatient.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupPrimarySubscriberPatient.RefreshDataSourceAction = Nothing
        Me.lupPrimarySubscriberPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupPrimarySubscriberPatient.ShowEditButton = False
        Me.lupPrimarySubscriberPatient.ShowInsertButton = False
        Me.lupPrimarySubscriberPatient.Size = New System.Drawing.Size(173, 20)
        Me.lupPrimarySubscriberPatient.StyleController = Me.layoutcontrolMain
        Me.lupPrimarySubscriberPatient.TabIndex = 238
        '
        'lupPrimaryInsurance
        '
        Me.lupPrimaryInsurance.EnterMoveNextControl = True
        Me.lupPrimaryInsurance.FriendlyName = "Primary Insurance"
        Me.lupPrimaryInsurance.Location = New System.Drawing.Point(176, 312)
        Me.lupPrimaryInsurance.MenuManager = Me.barXmitStatements
        Me.lupPrimaryInsurance.Name = "lupPrimaryInsurance"
        Me.lupPrimaryInsurance.Properties.AllowMouseWheel = False
        Me.lupPrimaryInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPrimaryInsurance.Properties.NullText = ""
        Me.lupPrimaryInsurance.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupPrimaryInsurance.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupPrimaryInsurance.RefreshDataSourceAction = Nothing
        Me.lupPrimaryInsurance.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupPrimaryInsurance.ShowEditButton = False
        Me.lupPrimaryInsurance.ShowInsertButton = False
        Me.lupPrimaryInsurance.Size = New System.Drawing.Size(170, 20)
        Me.lupPrimaryInsurance.StyleController = Me.layoutcontrolMain
        Me.lupPrimaryInsurance.TabIndex = 236
        '
        'lupSecondarySubscriberGuarantor
        '
        Me.lupSecondarySubscriberGuarantor.EnterMoveNextControl = True
        Me.lupSecondarySubscriberGuarantor.FriendlyName = "Secondary Subscriber Guarantor"
        Me.lupSecondarySubscriberGuarantor.Location = New System.Drawing.Point(176, 624)
        Me.lupSecondarySubscriberGuarantor.MenuManager = Me.barXmitStatements
        Me.lupSecondarySubscriberGuarantor.Name = "lupSecondarySubscriberGuarantor"
        Me.lupSecondarySubscriberGuarantor.Properties.AllowMouseWheel = False
        Me.lupSecondarySubscriberGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupSecondarySubscriberGuarantor.Properties.NullText = ""
        Me.lupSecondarySubscriberGuarantor.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupSecondarySubscriberGuarantor.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupSecondarySubscriberGuarantor.RefreshDataSourceAction = Nothing
        Me.lupSecondarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupSecondarySubscriberGuarantor.ShowEditButton = False
        Me.lupSecondarySubscriberGuarantor.ShowInsertButton = False
        Me.lupSecondarySubscriberGuarantor.Size = New System.Drawing.Size(167, 20)
        Me.lupSecondarySubscriberGuarantor.StyleController = Me.layoutcontrolMain
        Me.lupSecondarySubscriberGuarantor.TabIndex = 239
        '
        'lupSecondarySubscriberPatient
        '
        Me.lupSecondarySubscriberPatient.EnterMoveNextControl = True
        Me.lupSecondarySubscriberPatient.FriendlyName = "Secondary Subscriber Patient"
        Me.lupSecondarySubscriberPatient.Location = New System.Drawing.Point(487, 624)
        Me.lupSecondarySubscriberPatient.MenuManager = Me.barXmitStatements
        Me.lupSecondarySubscriberPatient.Name = "lupSecondarySubscriberPatient"
        Me.lupSecondarySubscriberPatient.Properties.AllowMouseWheel = False
        Me.lupSecondarySubscriberPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupSecondarySubscriberPatient.Properties.NullText = ""
        Me.lupSecondarySubscriberPatient.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupSecondarySubscriberPatient.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupSecondarySubscriberPatient.RefreshDataSourceAction = Nothing
        Me.lupSecondarySubscriberPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupSecondarySubscriberPatient.ShowEditButton = False
        Me.lupSecondarySubscriberPatient.ShowInsertButton = False
        Me.lupSecondarySubscriberPatient.Size = New System.Drawing.Size(177, 20)
        Me.lupSecondarySubscriberPatient.StyleController = Me.layoutcontrolMain
        Me.lupSecondarySubscriberPatient.TabIndex = 240
        '
        'lupSecondaryInsurance
        '
        Me.lupSecondaryInsurance.EnterMoveNextControl = True
        Me.lupSecondaryInsurance.FriendlyName = "Secondary Insurance"
        Me.lupSecondaryInsurance.Location = New System.Drawing.Point(176, 502)
        Me.lupSecondaryInsurance.MenuManager = Me.barXmitStatements
        Me.lupSecondaryInsurance.Name = "lupSecondaryInsurance"
        Me.lupSecondaryInsurance.Properties.AllowMouseWheel = False
        Me.lupSecondaryInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupSecondaryInsurance.Properties.NullText = ""
        Me.lupSecondaryInsurance.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupSecondaryInsurance.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupSecondaryInsurance.RefreshDataSourceAction = Nothing
        Me.lupSecondaryInsurance.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupSecondaryInsurance.ShowEditButton = False
        Me.lupSecondaryInsurance.ShowInsertButton = False
        Me.lupSecondaryInsurance.Size = New System.Drawing.Size(172, 20)
        Me.lupSecondaryInsurance.StyleController = Me.layoutcontrolMain
        Me.lupSecondaryInsurance.TabIndex = 241
        '
        'lupTertiarySubscriberPatient
        '
        Me.lupTertiarySubscriberPatient.EnterMoveNextControl = True
        Me.lupTertiarySubscriberPatient.FriendlyName = "Tertiary Subscriber Patient"
        Me.lupTertiarySubscriberPatient.Location = New System.Drawing.Point(484, 782)
        Me.lupTertiarySubscriberPatient.MenuManager = Me.barXmitStatements
        Me.lupTertiarySubscriberPatient.Name = "lupTertiarySubscriberPatient"
        Me.lupTertiarySubscriberPatient.Properties.AllowMouseWheel = False
        Me.lupTertiarySubscriberPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupTertiarySubscriberPatient.Properties.NullText = ""
        Me.lupTertiarySubscriberPatient.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupTertiarySubscriberPatient.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupTertiarySubscriberPatient.RefreshDataSourceAction = Nothing
        Me.lupTertiarySubscriberPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupTertiarySubscriberPatient.ShowEditButton = False
        Me.lupTertiarySubscriberPatient.ShowInsertButton = False
        Me.lupTertiarySubscriberPatient.Size = New System.Drawing.Size(185, 20)
        Me.lupTertiarySubscriberPatient.StyleController = Me.layoutcontrolMain
        Me.lupTertiarySubscriberPatient.TabIndex = 243
        '
        'lupTertiaryInsurance
        '
        Me.lupTertiaryInsurance.EnterMoveNextControl = True
        Me.lupTertiaryInsurance.FriendlyName = "Tertiary Insurance"
        Me.lupTertiaryInsurance.Location = New System.Drawing.Point(164, 660)
        Me.lupTertiaryInsurance.MenuManager = Me.barXmitStatements
        Me.lupTertiaryInsurance.Name = "lupTertiaryInsurance"
        Me.lupTertiaryInsurance.Properties.AllowMouseWheel = False
        Me.lupTertiaryInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupTertiaryInsurance.Properties.NullText = ""
        Me.lupTertiaryInsurance.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupTertiaryInsurance.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupTertiaryInsurance.RefreshDataSourceAction = Nothing
        Me.lupTertiaryInsurance.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupTertiaryInsurance.ShowEditButton = False
        Me.lupTertiaryInsurance.ShowInsertButton = False
        Me.lupTertiaryInsurance.Size = New System.Drawing.Size(176, 20)
        Me.lupTertiaryInsurance.StyleController = Me.layoutcontrolMain
        Me.lupTertiaryInsurance.TabIndex = 244
        '
        'lupReferringProvider
        '
        Me.lupReferringProvider.EnterMoveNextControl = True
        Me.lupReferringProvider.FriendlyName = "Referring Provider"
        Me.lupReferringProvider.Location = New System.Drawing.Point(176, 616)
        Me.lupReferringProvider.MenuManager = Me.barXmitStatements
        Me.lupReferringProvider.Name = "lupReferringProvider"
        Me.lupReferringProvider.Properties.AllowMouseWheel = False
        Me.lupReferringProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupReferringProvider.Properties.NullText = ""
        Me.lupReferringProvider.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupReferringProvider.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupReferringProvider.RefreshDataSourceAction = Nothing
        Me.lupReferringProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupReferringProvider.ShowEditButton = False
        Me.lupReferringProvider.ShowInsertButton = False
        Me.lupReferringProvider.Size = New System.Drawing.Size(315, 20)
        Me.lupReferringProvider.StyleController = Me.layoutcontrolMain
        Me.lupReferringProvider.TabIndex = 245
        '
        'lupSupervisingProvider
        '
        Me.lupSupervisingProvider.EnterMoveNextControl = True
        Me.lupSupervisingProvider.FriendlyName = "Supervising Provider"
        Me.lupSupervisingProvider.Location = New System.Drawing.Point(635, 616)
        Me.lupSupervisingProvider.MenuManager = Me.barXmitStatements
        Me.lupSupervisingProvider.Name = "lupSupervisingProvider"
        Me.lupSupervisingProvider.Properties.AllowMouseWheel = False
        Me.lupSupervisingProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupSupervisingProvider.Properties.NullText = ""
        Me.lupSupervisingProvider.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupSupervisingProvider.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupSupervisingProvider.RefreshDataSourceAction = Nothing
        Me.lupSupervisingProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupSupervisingProvider.ShowEditButton = False
        Me.lupSupervisingProvider.ShowInsertButton = False
        Me.lupSupervisingProvider.Size = New System.Drawing.Size(427, 20)
        Me.lupSupervisingProvider.StyleController = Me.layoutcontrolMain
        Me.lupSupervisingProvider.TabIndex = 246
        '
        'lupPCP
        '
        Me.lupPCP.EnterMoveNextControl = True
        Me.lupPCP.FriendlyName = "Primary Care Provider"
        Me.lupPCP.Location = New System.Drawing.Point(176, 640)
        Me.lupPCP.MenuManager = Me.barXmitStatements
        Me.lupPCP.Name = "lupPCP"
        Me.lupPCP.Properties.AllowMouseWheel = False
        Me.lupPCP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPCP.Properties.NullText = ""
        Me.lupPCP.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupPCP.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupPCP.RefreshDataSourceAction = Nothing
        Me.lupPCP.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupPCP.ShowEditButton = False
        Me.lupPCP.ShowInsertButton = False
        Me.lupPCP.Size = New System.Drawing.Size(315, 20)
        Me.lupPCP.StyleController = Me.layoutcontrolMain
        Me.lupPCP.TabIndex = 247
        '
        'lupOperatingProvider
        '
        Me.lupOperatingProvider.EnterMoveNextControl = True
        Me.lupOperatingProvider.FriendlyName = "Operating Provider"
        Me.lupOperatingProvider.Location = New System.Drawing.Point(635, 640)
        Me.lupOperatingProvider.MenuManager = Me.barXmitStatements
        Me.lupOperatingProvider.Name = "lupOperatingProvider"
        Me.lupOperatingProvider.Properties.AllowMouseWheel = False
        Me.lupOperatingProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupOperatingProvider.Properties.NullText = ""
        Me.lupOperatingProvider.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupOperatingProvider.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupOperatingProvider.RefreshDataSourceAction = Nothing
        Me.lupOperatingProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupOperatingProvider.ShowEditButton = False
        Me.lupOperatingProvider.ShowInsertButton = False
        Me.lupOperatingProvider.Size = New System.Drawing.Size(427, 20)
        Me.lupOperatingProvider.StyleController = Me.layoutcontrolMain
        Me.lupOperatingProvider.TabIndex = 248
        '
        'lupPurchasedServicesProvider
        '
        Me.lupPurchasedServicesProvider.EnterMoveNextControl = True
        Me.lupPurchasedServicesProvider.FriendlyName = "Purchased Services Provider"
        Me.lupPurchasedServicesProvider.Location = New System.Drawing.Point(176, 664)
        Me.lupPurchasedServicesProvider.MenuManager = Me.barXmitStatements
        Me.lupPurchasedServicesProvider.Name = "lupPurchasedServicesProvider"
        Me.lupPurchasedServicesProvider.Properties.AllowMouseWheel = False
        Me.lupPurchasedServicesProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPurchasedServicesProvider.Properties.NullText = ""
        Me.lupPurchasedServicesProvider.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupPurchasedServicesProvider.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupPurchasedServicesProvider.RefreshDataSourceAction = Nothing
        Me.lupPurchasedServicesProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupPurchasedServicesProvider.ShowEditButton = False
        Me.lupPurchasedServicesProvider.ShowInsertButton = False
        Me.lupPurchasedServicesProvider.Size = New System.Drawing.Size(315, 20)
        Me.lupPurchasedServicesProvider.StyleController = Me.layoutcontrolMain
        Me.lupPurchasedServicesProvider.TabIndex = 249
        '
        'lupOrderingProvider
        '
        Me.lupOrderingProvider.EnterMoveNextControl = True
        Me.lupOrderingProvider.FriendlyName = "Ordering Provider"
        Me.lupOrderingProvider.Location = New System.Drawing.Point(635, 664)
        Me.lupOrderingProvider.MenuManager = Me.barXmitStatements
        Me.lupOrderingProvider.Name = "lupOrderingProvider"
        Me.lupOrderingProvider.Properties.AllowMouseWheel = False
        Me.lupOrderingProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupOrderingProvider.Properties.NullText = ""
        Me.lupOrderingProvider.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupOrderingProvider.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupOrderingProvider.RefreshDataSourceAction = Nothing
        Me.lupOrderingProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupOrderingProvider.ShowEditButton = False
        Me.lupOrderingProvider.ShowInsertButton = False
        Me.lupOrderingProvider.Size = New System.Drawing.Size(427, 20)
        Me.lupOrderingProvider.StyleController = Me.layoutcontrolMain
        Me.lupOrderingProvider.TabIndex = 250
        '
        'lupEmployer
        '
        Me.lupEmployer.EnterMoveNextControl = True
        Me.lupEmployer.FriendlyName = "Employer"
        Me.lupEmployer.Location = New System.Drawing.Point(176, 688)
        Me.lupEmployer.MenuManager = Me.barXmitStatements
        Me.lupEmployer.Name = "lupEmployer"
        Me.lupEmployer.Properties.AllowMouseWheel = False
        Me.lupEmployer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupEmployer.Properties.NullText = ""
        Me.lupEmployer.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupEmployer.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupEmployer.RefreshDataSourceAction = Nothing
        Me.lupEmployer.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupEmployer.ShowEditButton = False
        Me.lupEmployer.ShowInsertButton = False
        Me.lupEmployer.Size = New System.Drawing.Size(315, 20)
        Me.lupEmployer.StyleController = Me.layoutcontrolMain
        Me.lupEmployer.TabIndex = 251
        '
        'lupAttorney
        '
        Me.lupAttorney.EnterMoveNextControl = True
        Me.lupAttorney.FriendlyName = "Attorney"
        Me.lupAttorney.Location = New System.Drawing.Point(635, 688)
        Me.lupAttorney.MenuManager = Me.barXmitStatements
        Me.lupAttorney.Name = "lupAttorney"
        Me.lupAttorney.Properties.AllowMouseWheel = False
    End Sub
End Class
