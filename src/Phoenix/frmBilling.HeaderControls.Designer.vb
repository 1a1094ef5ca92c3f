Partial Class frmBilling
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()

        Me.lupAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupAttorney.Properties.NullText = ""
        Me.lupAttorney.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupAttorney.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupAttorney.RefreshDataSourceAction = Nothing
        Me.lupAttorney.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupAttorney.ShowEditButton = False
        Me.lupAttorney.ShowInsertButton = False
        Me.lupAttorney.Size = New System.Drawing.Size(427, 20)
        Me.lupAttorney.StyleController = Me.layoutcontrolMain
        Me.lupAttorney.TabIndex = 252
        '
        'lupTertiarySubscriberGuarantor
        '
        Me.lupTertiarySubscriberGuarantor.EnterMoveNextControl = True
        Me.lupTertiarySubscriberGuarantor.FriendlyName = "Tertiary Subscriber Guarantor"
        Me.lupTertiarySubscriberGuarantor.Location = New System.Drawing.Point(164, 782)
        Me.lupTertiarySubscriberGuarantor.MenuManager = Me.barXmitStatements
        Me.lupTertiarySubscriberGuarantor.Name = "lupTertiarySubscriberGuarantor"
        Me.lupTertiarySubscriberGuarantor.Properties.AllowMouseWheel = False
        Me.lupTertiarySubscriberGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupTertiarySubscriberGuarantor.Properties.NullText = ""
        Me.lupTertiarySubscriberGuarantor.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupTertiarySubscriberGuarantor.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupTertiarySubscriberGuarantor.RefreshDataSourceAction = Nothing
        Me.lupTertiarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupTertiarySubscriberGuarantor.ShowEditButton = False
        Me.lupTertiarySubscriberGuarantor.ShowInsertButton = False
        Me.lupTertiarySubscriberGuarantor.Size = New System.Drawing.Size(176, 20)
        Me.lupTertiarySubscriberGuarantor.StyleController = Me.layoutcontrolMain
        Me.lupTertiarySubscriberGuarantor.TabIndex = 242
        '
        'GridHx
        '
        Me.GridHx.Location = New System.Drawing.Point(24, 280)
        Me.GridHx.MainView = Me.viewHx
        Me.GridHx.MenuManager = Me.barXmitStatements
        Me.GridHx.Name = "GridHx"
        Me.GridHx.Size = New System.Drawing.Size(1050, 440)
        Me.GridHx.TabIndex = 253
        Me.GridHx.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewHx})
        '
        'viewHx
        '
        Me.viewHx.GridControl = Me.GridHx
        Me.viewHx.Name = "viewHx"
        Me.viewHx.OptionsBehavior.Editable = False
        Me.viewHx.OptionsBehavior.ReadOnly = True
        '
        'lupCase
        '
        Me.lupCase.EnterMoveNextControl = True
        Me.lupCase.FriendlyName = ""
        Me.lupCase.Location = New System.Drawing.Point(427, 44)
        Me.lupCase.MenuManager = Me.barXmitStatements
        Me.lupCase.Name = "lupCase"
        Me.lupCase.Properties.AllowMouseWheel = False
        Me.lupCase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCase.Properties.NullText = ""
        Me.lupCase.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupCase.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupCase.RefreshDataSourceAction = Nothing
        Me.lupCase.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCase.ShowEditButton = False
        Me.lupCase.ShowInsertButton = False
        Me.lupCase.Size = New System.Drawing.Size(114, 20)
        Me.lupCase.StyleController = Me.layoutcontrolMain
        Me.lupCase.TabIndex = 235
        '
        'lupBillingCat1
        '
        Me.lupBillingCat1.EnterMoveNextControl = True
        Me.lupBillingCat1.FriendlyName = ""
        Me.lupBillingCat1.Location = New System.Drawing.Point(164, 116)
        Me.lupBillingCat1.MenuManager = Me.barXmitStatements
        Me.lupBillingCat1.Name = "lupBillingCat1"
        Me.lupBillingCat1.Properties.AllowMouseWheel = False
        Me.lupBillingCat1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupBillingCat1.Properties.NullText = ""
        Me.lupBillingCat1.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupBillingCat1.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupBillingCat1.RefreshDataSourceAction = Nothing
        Me.lupBillingCat1.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupBillingCat1.ShowEditButton = False
        Me.lupBillingCat1.ShowInsertButton = False
        Me.lupBillingCat1.Size = New System.Drawing.Size(119, 20)
        Me.lupBillingCat1.StyleController = Me.layoutcontrolMain
        Me.lupBillingCat1.TabIndex = 234
        '
        'lupBillingCat2
        '
        Me.lupBillingCat2.EnterMoveNextControl = True
        Me.lupBillingCat2.FriendlyName = ""
        Me.lupBillingCat2.Location = New System.Drawing.Point(427, 116)
        Me.lupBillingCat2.MenuManager = Me.barXmitStatements
        Me.lupBillingCat2.Name = "lupBillingCat2"
        Me.lupBillingCat2.Properties.AllowMouseWheel = False
        Me.lupBillingCat2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupBillingCat2.Properties.NullText = ""
        Me.lupBillingCat2.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupBillingCat2.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupBillingCat2.RefreshDataSourceAction = Nothing
        Me.lupBillingCat2.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupBillingCat2.ShowEditButton = False
        Me.lupBillingCat2.ShowInsertButton = False
        Me.lupBillingCat2.Size = New System.Drawing.Size(114, 20)
        Me.lupBillingCat2.StyleController = Me.layoutcontrolMain
        Me.lupBillingCat2.TabIndex = 233
        '
        'lupFacility
        '
        Me.lupFacility.EnterMoveNextControl = True
        Me.lupFacility.FriendlyName = ""
        Me.lupFacility.Location = New System.Drawing.Point(164, 92)
        Me.lupFacility.MenuManager = Me.barXmitStatements
        Me.lupFacility.Name = "lupFacility"
        Me.lupFacility.Properties.AllowMouseWheel = False
        Me.lupFacility.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupFacility.Properties.NullText = ""
        Me.lupFacility.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupFacility.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupFacility.RefreshDataSourceAction = Nothing
        Me.lupFacility.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupFacility.ShowEditButton = False
        Me.lupFacility.ShowInsertButton = False
        Me.lupFacility.Size = New System.Drawing.Size(119, 20)
        Me.lupFacility.StyleController = Me.layoutcontrolMain
        Me.lupFacility.TabIndex = 232
        '
        'lupLocation
        '
        Me.lupLocation.EnterMoveNextControl = True
        Me.lupLocation.FriendlyName = ""
        Me.lupLocation.Location = New System.Drawing.Point(427, 92)
        Me.lupLocation.MenuManager = Me.barXmitStatements
        Me.lupLocation.Name = "lupLocation"
        Me.lupLocation.Properties.AllowMouseWheel = False
        Me.lupLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupLocation.Properties.NullText = ""
        Me.lupLocation.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupLocation.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupLocation.RefreshDataSourceAction = Nothing
        Me.lupLocation.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupLocation.ShowEditButton = False
        Me.lupLocation.ShowInsertButton = False
        Me.lupLocation.Size = New System.Drawing.Size(114, 20)
        Me.lupLocation.StyleController = Me.layoutcontrolMain
        Me.lupLocation.TabIndex = 231
        '
        'lupPatient
        '
        Me.lupPatient.EnterMoveNextControl = True
        Me.lupPatient.FriendlyName = "Patient"
        Me.lupPatient.Location = New System.Drawing.Point(164, 44)
        Me.lupPatient.MenuManager = Me.barXmitStatements
        Me.lupPatient.Name = "lupPatient"
        Me.lupPatient.Properties.AllowMouseWheel = False
        Me.lupPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPatient.Properties.NullText = ""
        Me.lupPatient.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupPatient.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupPatient.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupPatient.RefreshDataSourceAction = Nothing
        Me.lupPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupPatient.ShowEditButton = False
        Me.lupPatient.ShowInsertButton = False
        Me.lupPatient.Size = New System.Drawing.Size(119, 20)
        Me.lupPatient.StyleController = Me.layoutcontrolMain
        Me.lupPatient.TabIndex = 230
        '
        'lupProvider
        '
        Me.lupProvider.EnterMoveNextControl = True
        Me.lupProvider.FriendlyName = ""
        Me.lupProvider.Location = New System.Drawing.Point(427, 68)
        Me.lupProvider.MenuManager = Me.barXmitStatements
        Me.lupProvider.Name = "lupProvider"
        Me.lupProvider.Properties.AllowMouseWheel = False
        Me.lupProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupProvider.Properties.NullText = ""
        Me.lupProvider.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupProvider.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupProvider.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupProvider.RefreshDataSourceAction = Nothing
        Me.lupProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupProvider.ShowEditButton = False
        Me.lupProvider.ShowInsertButton = False
        Me.lupProvider.Size = New System.Drawing.Size(114, 20)
        Me.lupProvider.StyleController = Me.layoutcontrolMain
        Me.lupProvider.TabIndex = 229
        '
        'tknDxCodes
        '
        Me.tknDxCodes.AllowDrop = True
        Me.tknDxCodes.EnterMoveNextControl = True
        Me.tknDxCodes.Location = New System.Drawing.Point(24, 210)
        Me.tknDxCodes.MenuManager = Me.barXmitStatements
        Me.tknDxCodes.Name = "tknDxCodes"
        Me.tknDxCodes.Properties.AutoHeightMode = CType(1, DevExpress.XtraEditors.TokenEditAutoHeightMode)
        Me.tknDxCodes.Properties.DropDownShowMode = CType(2, DevExpress.XtraEditors.TokenEditDropDownShowMode)
        Me.tknDxCodes.Properties.EditValueType = CType(1, DevExpress.XtraEditors.TokenEditValueType)
        Me.tknDxCodes.Properties.MaxTokenCount = 12
        Me.tknDxCodes.Properties.Separators.AddRange(New String() {","})
        Me.tknDxCodes.Properties.ShowRemoveTokenButtons = True
        Me.tknDxCodes.Size = New System.Drawing.Size(1050, 20)
        Me.tknDxCodes.StyleController = Me.layoutcontrolMain
        Me.tknDxCodes.TabIndex = 228
        '
        'flyDX
        '
        Me.flyDX.Controls.Add(Me.FlyoutPanelControl1)
        Me.flyDX.Location = New System.Drawing.Point(12, 928)
        Me.flyDX.Name = "flyDX"
        Me.flyDX.Size = New System.Drawing.Size(1074, 1)
        Me.flyDX.TabIndex = 227
        '
        'FlyoutPanelControl1
        '
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.flyDX
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(1074, 1)
        Me.FlyoutPanelControl1.TabIndex = 0
        '
        'ckBillPatient
        '
        Me.ckBillPatient.EditValue = True
        Me.ckBillPatient.EnterMoveNextControl = True
        Me.ckBillPatient.Location = New System.Drawing.Point(569, 44)
        Me.ckBillPatient.Name = "ckBillPatient"
        Me.ckBillPatient.Properties.Caption = "Bill Patient"
        Me.ckBillPatient.Size = New System.Drawing.Size(144, 20)
        Me.ckBillPatient.StyleController = Me.layoutcontrolMain
        Me.ckBillPatient.TabIndex = 28
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(12, 902)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(181, 22)
        Me.cmdClose.StyleController = Me.layoutcontrolMain
        Me.cmdClose.TabIndex = 32
        Me.cmdClose.Text = "&Close"
        '
        'cmdPrint
        '
        Me.cmdPrint.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.cmdPrint.DropDownControl = Me.popupForPrintDropDown
        Me.cmdPrint.Location = New System.Drawing.Point(583, 902)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(237, 22)
        Me.cmdPrint.StyleController = Me.layoutcontrolMain
        Me.cmdPrint.TabIndex = 33
        Me.cmdPrint.Text = "Print"
        '
        'popupForPrintDropDown
        '
        Me.popupForPrintDropDown.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.popupForPrintDropDown.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.popupForPrintDropDown.Controls.Add(Me.cmdPrintStatementAccount)
        Me.popupForPrintDropDown.Controls.Add(Me.cmdPrintStatementVisit)
        Me.popupForPrintDropDown.Controls.Add(Me.cmdPrintTertiary)
        Me.popupForPrintDropDown.Controls.Add(Me.cmdPrintSecondary)
        Me.popupForPrintDropDown.Controls.Add(Me.cmdPrintPrimary)
        Me.popupForPrintDropDown.Location = New System.Drawing.Point(500, 363)
        Me.popupForPrintDropDown.Manager = Me.barMgrForPrintDropdown
        Me.popupForPrintDropDown.Name = "popupForPrintDropDown"
        Me.popupForPrintDropDown.Size = New System.Drawing.Size(199, 145)
        Me.popupForPrintDropDown.TabIndex = 62
        Me.popupForPrintDropDown.Visible = False
        '
        'cmdPrintStatementAccount
        '
        Me.cmdPrintStatementAccount.DropDownControl = Me.popupMenuPrintStatements
        Me.cmdPrintStatementAccount.Location = New System.Drawing.Point(10, 119)
        Me.cmdPrintStatementAccount.MenuManager = Me.barPrintStatements
        Me.cmdPrintStatementAccount.Name = "cmdPrintStatementAccount"
        Me.cmdPrintStatementAccount.Size = New System.Drawing.Size(186, 23)
        Me.cmdPrintStatementAccount.TabIndex = 10
        Me.cmdPrintStatementAccount.Text = "Statement - Account"
        '
        'popupMenuPrintStatements
        '
        Me.popupMenuPrintStatements.Manager = Me.barXmitStatements
        Me.popupMenuPrintStatements.Name = "popupMenuPrintStatements"
        '
        'barPrintStatements
        '
        Me.barPrintStatements.DockControls.Add(Me.BarDockControl9)
        Me.barPrintStatements.DockControls.Add(Me.BarDockControl10)
        Me.barPrintStatements.DockControls.Add(Me.BarDockControl11)
        Me.barPrintStatements.DockControls.Add(Me.BarDockControl12)
        Me.barPrintStatements.Form = Me
        '
        'BarDockControl9
        '
        Me.BarDockControl9.CausesValidation = False
        Me.BarDockControl9.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl9.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl9.Manager = Me.barPrintStatements
        Me.BarDockControl9.Size = New System.Drawing.Size(1098, 0)
        '
        'BarDockControl10
        '
        Me.BarDockControl10.CausesValidation = False
        Me.BarDockControl10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl10.Location = New System.Drawing.Point(0, 941)
        Me.BarDockControl10.Manager = Me.barPrintStatements
        Me.BarDockControl10.Size = New System.Drawing.Size(1098, 0)
        '
        'BarDockControl11
        '
        Me.BarDockControl11.CausesValidation = False
        Me.BarDockControl11.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl11.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl11.Manager = Me.barPrintStatements
        Me.BarDockControl11.Size = New System.Drawing.Size(0, 941)
        '
        'BarDockControl12
        '
        Me.BarDockControl12.CausesValidation = False
        Me.BarDockControl12.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl12.Location = New System.Drawing.Point(1098, 0)
        Me.BarDockControl12.Manager = Me.barPrintStatements
        Me.BarDockControl12.Size = New System.Drawing.Size(0, 941)
        '
        'cmdPrintStatementVisit
        '
        Me.cmdPrintStatementVisit.DropDownControl = Me.popupMenuPrintStatements
        Me.cmdPrintStatementVisit.Location = New System.Drawing.Point(10, 90)
        Me.cmdPrintStatementVisit.MenuManager = Me.barPrintStatements
        Me.cmdPrintStatementVisit.Name = "cmdPrintStatementVisit"
        Me.cmdPrintStatementVisit.Size = New System.Drawing.Size(186, 23)
        Me.cmdPrintStatementVisit.TabIndex = 9
        Me.cmdPrintStatementVisit.Text = "Statement -This Visit"
        '
        'cmdPrintTertiary
        '
        Me.cmdPrintTertiary.DropDownControl = Me.popupMenuPrintClaims
        Me.cmdPrintTertiary.Location = New System.Drawing.Point(10, 61)
        Me.cmdPrintTertiary.MenuManager = Me.barXmitClaims
        Me.cmdPrintTertiary.Name = "cmdPrintTertiary"
        Me.cmdPrintTertiary.Size = New System.Drawing.Size(186, 23)
        Me.cmdPrintTertiary.TabIndex = 8
        Me.cmdPrintTertiary.Text = "Tertiary"
        '
        'popupMenuPrintClaims
        '
        Me.popupMenuPrintClaims.Manager = Me.barPrintClaims
        Me.popupMenuPrintClaims.Name = "popupMenuPrintClaims"
        '
        'barPrintClaims
        '
        Me.barPrintClaims.DockControls.Add(Me.BarDockControl5)
        Me.barPrintClaims.DockControls.Add(Me.BarDockControl6)
        Me.barPrintClaims.DockControls.Add(Me.BarDockControl7)
        Me.barPrintClaims.DockControls.Add(Me.BarDockControl8)
        Me.barPrintClaims.Form = Me
        '
        'BarDockControl5
        '
        Me.BarDockControl5.CausesValidation = False
        Me.BarDockControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl5.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl5.Manager = Me.barPrintClaims
        Me.BarDockControl5.Size = New System.Drawing.Size(1098, 0)
        '
        'BarDockControl6
        '
        Me.BarDockControl6.CausesValidation = False
        Me.BarDockControl6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl6.Location = New System.Drawing.Point(0, 941)
        Me.BarDockControl6.Manager = Me.barPrintClaims
        Me.BarDockControl6.Size = New System.Drawing.Size(1098, 0)
        '
        'BarDockControl7
        '
        Me.BarDockControl7.CausesValidation = False
        Me.BarDockControl7.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl7.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl7.Manager = Me.barPrintClaims
        Me.BarDockControl7.Size = New System.Drawing.Size(0, 941)
        '
        'BarDockControl8
        '
        Me.BarDockControl8.CausesValidation = False
        Me.BarDockControl8.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl8.Location = New System.Drawing.Point(1098, 0)
        Me.BarDockControl8.Manager = Me.barPrintClaims
        Me.BarDockControl8.Size = New System.Drawing.Size(0, 941)
        '
        'barXmitClaims
        '
        Me.barXmitClaims.DockControls.Add(Me.BarDockControl1)
        Me.barXmitClaims.DockControls.Add(Me.BarDockControl2)
        Me.barXmitClaims.DockControls.Add(Me.BarDockControl3)
        Me.barXmitClaims.DockControls.Add(Me.BarDockControl4)
        Me.barXmitClaims.Form = Me
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.barXmitClaims
        Me.BarDockControl1.Size = New System.Drawing.Size(1098, 0)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 941)
        Me.BarDockControl2.Manager = Me.barXmitClaims
        Me.BarDockControl2.Size = New System.Drawing.Size(1098, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl3.Manager = Me.barXmitClaims
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 941)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1098, 0)
        Me.BarDockControl4.Manager = Me.barXmitClaims
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 941)
        '
        'cmdPrintSecondary
        '
        Me.cmdPrintSecondary.DropDownControl = Me.popupMenuPrintClaims
        Me.cmdPrintSecondary.Location = New System.Drawing.Point(10, 32)
        Me.cmdPrintSecondary.MenuManager = Me.barXmitClaims
        Me.cmdPrintSecondary.Name = "cmdPrintSecondary"
        Me.cmdPrintSecondary.Size = New System.Drawing.Size(186, 23)
        Me.cmdPrintSecondary.TabIndex = 7
        Me.cmdPrintSecondary.Text = "Secondary"
        '
        'cmdPrintPrimary
        '
        Me.cmdPrintPrimary.DropDownControl = Me.popupMenuPrintClaims
        Me.cmdPrintPrimary.Location = New System.Drawing.Point(10, 3)
        Me.cmdPrintPrimary.MenuManager = Me.barXmitClaims
        Me.cmdPrintPrimary.Name = "cmdPrintPrimary"
        Me.cmdPrintPrimary.Size = New System.Drawing.Size(186, 23)
        Me.cmdPrintPrimary.TabIndex = 6
        Me.cmdPrintPrimary.Text = "Primary"
        '
        'barMgrForPrintDropdown
        '
        Me.barMgrForPrintDropdown.DockControls.Add(Me.barDockControlTop)
        Me.barMgrForPrintDropdown.DockControls.Add(Me.barDockControlBottom)
        Me.barMgrForPrintDropdown.DockControls.Add(Me.barDockControlLeft)
        Me.barMgrForPrintDropdown.DockControls.Add(Me.barDockControlRight)
        Me.barMgrForPrintDropdown.Form = Me
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barMgrForPrintDropdown
        Me.barDockControlTop.Size = New System.Drawing.Size(1098, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 941)
        Me.barDockControlBottom.Manager = Me.barMgrForPrintDropdown
        Me.barDockControlBottom.Size = New System.Drawing.Size(1098, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.barMgrForPrintDropdown
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 941)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1098, 0)
        Me.barDockControlRight.Manager = Me.barMgrForPrintDropdown
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 941)
        '
        'cmdSave
        '
        Me.cmdSave.Enabled = False
        Me.cmdSave.Location = New System.Drawing.Point(197, 902)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(177, 22)
        Me.cmdSave.StyleController = Me.layoutcontrolMain
        Me.cmdSave.TabIndex = 34
        Me.cmdSave.Text = "&Save"
        '
        'txtBillHXTert
        '
        Me.txtBillHXTert.EnterMoveNextControl = True
        Me.txtBillHXTert.Location = New System.Drawing.Point(717, 120)
        Me.txtBillHXTert.Name = "txtBillHXTert"
        Me.txtBillHXTert.Properties.ReadOnly = True
        Me.txtBillHXTert.Size = New System.Drawing.Size(176, 20)
        Me.txtBillHXTert.StyleController = Me.layoutcontrolMain
        Me.txtBillHXTert.TabIndex = 45
        Me.txtBillHXTert.TabStop = False
        '
        'txtBillHxPat
        '
        Me.txtBillHxPat.EditValue = ""
        Me.txtBillHxPat.EnterMoveNextControl = True
        Me.txtBillHxPat.Location = New System.Drawing.Point(717, 44)
        Me.txtBillHxPat.Name = "txtBillHxPat"
        Me.txtBillHxPat.Properties.ReadOnly = True
        Me.txtBillHxPat.Size = New System.Drawing.Size(176, 20)
        Me.txtBillHxPat.StyleController = Me.layoutcontrolMain
        Me.txtBillHxPat.TabIndex = 46
        Me.txtBillHxPat.TabStop = False
        '
        'txtBillHxSec
        '
        Me.txtBillHxSec.EnterMoveNextControl = True
        Me.txtBillHxSec.Location = New System.Drawing.Point(717, 94)
        Me.txtBillHxSec.Name = "txtBillHxSec"
        Me.txtBillHxSec.Properties.ReadOnly = True
        Me.txtBillHxSec.Size = New System.Drawing.Size(176, 20)
        Me.txtBillHxSec.StyleController = Me.layoutcontrolMain
        Me.txtBillHxSec.TabIndex = 47
        Me.txtBillHxSec.TabStop = False
        '
        'txtBillHxPri
        '
        Me.txtBillHxPri.EditValue = ""
        Me.txtBillHxPri.EnterMoveNextControl = True
        Me.txtBillHxPri.Location = New System.Drawing.Point(717, 68)
        Me.txtBillHxPri.Name = "txtBillHxPri"
        Me.txtBillHxPri.Properties.ReadOnly = True
        Me.txtBillHxPri.Size = New System.Drawing.Size(176, 20)
        Me.txtBillHxPri.StyleController = Me.layoutcontrolMain
        Me.txtBillHxPri.TabIndex = 48
        Me.txtBillHxPri.TabStop = False
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(378, 902)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(201, 22)
        Me.cmdNew.StyleController = Me.layoutcontrolMain
        Me.cmdNew.TabIndex = 49
        Me.cmdNew.Text = "&New"
        '
        'txtPatientBalance
        '
        Me.txtPatientBalance.EditValue = "0.00"
        Me.txtPatientBalance.Location = New System.Drawing.Point(871, 768)
        Me.txtPatientBalance.Name = "txtPatientBalance"
        Me.txtPatientBalance.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtPatientBalance.Properties.Appearance.Options.UseBackColor = True
        Me.txtPatientBalance.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPatientBalance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtPatientBalance.Properties.ReadOnly = True
        Me.txtPatientBalance.Size = New System.Drawing.Size(203, 20)
        Me.txtPatientBalance.StyleController = Me.layoutcontrolMain
        Me.txtPatientBalance.TabIndex = 50
        '
        'txtPrimaryBalance
        '
        Me.txtPrimaryBalance.EditValue = "0.00"
        Me.txtPrimaryBalance.Enabled = False
        Me.txtPrimaryBalance.Location = New System.Drawing.Point(164, 816)
        Me.txtPrimaryBalance.Name = "txtPrimaryBalance"
        Me.txtPrimaryBalance.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtPrimaryBalance.Properties.Appearance.Options.UseBackColor = True
        Me.txtPrimaryBalance.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPrimaryBalance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtPrimaryBalance.Size = New System.Drawing.Size(92, 20)
        Me.txtPrimaryBalance.StyleController = Me.layoutcontrolMain
        Me.txtPrimaryBalance.TabIndex = 51
        '
        'txtBillingBalance
        '
        Me.txtBillingBalance.EditValue = "0.00"
        Me.txtBillingBalance.Enabled = False
        Me.txtBillingBalance.Location = New System.Drawing.Point(871, 792)
        Me.txtBillingBalance.Name = "txtBillingBalance"
        Me.txtBillingBalance.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtBillingBalance.Properties.Appearance.Options.UseBackColor = True
        Me.txtBillingBalance.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBillingBalance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBillingBalance.Size = New System.Drawing.Size(203, 20)
        Me.txtBillingBalance.StyleController = Me.layoutcontrolMain
        Me.txtBillingBalance.TabIndex = 52
        '
        'txtAccountBalance
        '
        Me.txtAccountBalance.EditValue = New Decimal(New Integer() {0, 0, 0, 131072})
        Me.txtAccountBalance.Enabled = False
        Me.txtAccountBalance.Location = New System.Drawing.Point(871, 816)
        Me.txtAccountBalance.Name = "txtAccountBalance"
        Me.txtAccountBalance.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtAccountBalance.Properties.Appearance.Options.UseBackColor = True
        Me.txtAccountBalance.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAccountBalance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAccountBalance.Size = New System.Drawing.Size(203, 20)
        Me.txtAccountBalance.StyleController = Me.layoutcontrolMain
        Me.txtAccountBalance.TabIndex = 53
        '
        'cmdTransmit
        '
        Me.cmdTransmit.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.cmdTransmit.DropDownControl = Me.popupForTransmit
        Me.cmdTransmit.Location = New System.Drawing.Point(824, 902)
        Me.cmdTransmit.Name = "cmdTransmit"
        Me.cmdTransmit.Size = New System.Drawing.Size(262, 22)
        Me.cmdTransmit.StyleController = Me.layoutcontrolMain
        Me.cmdTransmit.TabIndex = 56
        Me.cmdTransmit.Text = "Transmit"
        '
        'popupForTransmit
        '
        Me.popupForTransmit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.popupForTransmit.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.popupForTransmit.Controls.Add(Me.cmdXMitStatementAccount)
        Me.popupForTransmit.Controls.Add(Me.cmdXMitStatementVisit)
        Me.popupForTransmit.Controls.Add(Me.cmdXMitTertiary)
        Me.popupForTransmit.Controls.Add(Me.cmdXMitSecondary)
        Me.popupForTransmit.Controls.Add(Me.cmdXMitPrimary)
        Me.popupForTransmit.Location = New System.Drawing.Point(743, 363)
        Me.popupForTransmit.Manager = Me.barMgrForPrintDropdown
        Me.popupForTransmit.Name = "popupForTransmit"
        Me.popupForTransmit.Size = New System.Drawing.Size(192, 140)
        Me.popupForTransmit.TabIndex = 63
        Me.popupForTransmit.Visible = False
        '
        'cmdXMitStatementAccount
        '
        Me.cmdXMitStatementAccount.DropDownControl = Me.popupMenuXmitStatements
        Me.cmdXMitStatementAccount.Location = New System.Drawing.Point(3, 117)
        Me.cmdXMitStatementAccount.MenuManager = Me.barXmitStatements
        Me.cmdXMitStatementAccount.Name = "cmdXMitStatementAccount"
        Me.cmdXMitStatementAccount.Size = New System.Drawing.Size(186, 20)
        Me.cmdXMitStatementAccount.TabIndex = 12
        Me.cmdXMitStatementAccount.Text = "Statement - Account"
        '
        'popupMenuXmitStatements
        '
        Me.popupMenuXmitStatements.Manager = Me.barXmitStatements
        Me.popupMenuXmitStatements.Name = "popupMenuXmitStatements"
        '
        'cmdXMitStatementVisit
        '
        Me.cmdXMitStatementVisit.DropDownControl = Me.popupMenuXmitStatements
        Me.cmdXMitStatementVisit.Location = New System.Drawing.Point(3, 91)
        Me.cmdXMitStatementVisit.MenuManager = Me.barXmitStatements
        Me.cmdXMitStatementVisit.Name = "cmdXMitStatementVisit"
        Me.cmdXMitStatementVisit.Size = New System.Drawing.Size(186, 20)
        Me.cmdXMitStatementVisit.TabIndex = 11
        Me.cmdXMitStatementVisit.Text = "Statement -This Visit"
        '
        'cmdXMitTertiary
        '
        Me.cmdXMitTertiary.DropDownControl = Me.popupMenuXmitClaims
        Me.cmdXMitTertiary.Location = New System.Drawing.Point(3, 62)
        Me.cmdXMitTertiary.MenuManager = Me.barXmitClaims
        Me.cmdXMitTertiary.Name = "cmdXMitTertiary"
        Me.cmdXMitTertiary.Size = New System.Drawing.Size(186, 23)
        Me.cmdXMitTertiary.TabIndex = 7
        Me.cmdXMitTertiary.Text = "Tertiary"
        '
        'popupMenuXmitClaims
        '
        Me.popupMenuXmitClaims.Manager = Me.barXmitClaims
        Me.popupMenuXmitClaims.Name = "popupMenuXmitClaims"
        '
        'cmdXMitSecondary
        '
        Me.cmdXMitSecondary.DropDownControl = Me.popupMenuXmitClaims
        Me.cmdXMitSecondary.Location = New System.Drawing.Point(3, 33)
        Me.cmdXMitSecondary.MenuManager = Me.barXmitClaims
        Me.cmdXMitSecondary.Name = "cmdXMitSecondary"
        Me.cmdXMitSecondary.Size = New System.Drawing.Size(186, 23)
        Me.cmdXMitSecondary.TabIndex = 6
        Me.cmdXMitSecondary.Text = "Secondary"
        '
        'cmdXMitPrimary
        '
        Me.cmdXMitPrimary.DropDownControl = Me.popupMenuXmitClaims
        Me.cmdXMitPrimary.Location = New System.Drawing.Point(3, 4)
        Me.cmdXMitPrimary.MenuManager = Me.barXmitClaims
        Me.cmdXMitPrimary.Name = "cmdXMitPrimary"
        Me.cmdXMitPrimary.Size = New System.Drawing.Size(186, 23)
        Me.cmdXMitPrimary.TabIndex = 5
        Me.cmdXMitPrimary.Text = "Primary"
        '
        'txtBilling
        '
        Me.txtBilling.EditValue = ""
        Me.txtBilling.EnterMoveNextControl = True
        Me.txtBilling.Location = New System.Drawing.Point(164, 68)
        Me.txtBilling.MinimumSize = New System.Drawing.Size(114, 0)
        Me.txtBilling.Name = "txtBilling"
        Me.txtBilling.Properties.AllowMouseWheel = False
        Me.txtBilling.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtBilling.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtBilling.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtBilling.Properties.UseMaskAsDisplayFormat = True
        Me.txtBilling.Size = New System.Drawing.Size(119, 20)
        Me.txtBilling.StyleController = Me.layoutcontrolMain
        Me.txtBilling.TabIndex = 58
        '
        'txtPatientPayments
        '
        Me.txtPatientPayments.EditValue = "0.00"
        Me.txtPatientPayments.Enabled = False
        Me.txtPatientPayments.Location = New System.Drawing.Point(635, 768)
        Me.txtPatientPayments.Name = "txtPatientPayments"
        Me.txtPatientPayments.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtPatientPayments.Properties.Appearance.Options.UseBackColor = True
        Me.txtPatientPayments.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPatientPayments.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtPatientPayments.Size = New System.Drawing.Size(92, 20)
        Me.txtPatientPayments.StyleController = Me.layoutcontrolMain
        Me.txtPatientPayments.TabIndex = 50
        '
        'txtPrimaryPayments
        '
        Me.txtPrimaryPayments.EditValue = "0.00"
        Me.txtPrimaryPayments.Enabled = False
        Me.txtPrimaryPayments.Location = New System.Drawing.Point(164, 792)
        Me.txtPrimaryPayments.Name = "txtPrimaryPayments"
        Me.txtPrimaryPayments.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtPrimaryPayments.Properties.Appearance.Options.UseBackColor = True
        Me.txtPrimaryPayments.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPrimaryPayments.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtPrimaryPayments.Size = New System.Drawing.Size(92, 20)
        Me.txtPrimaryPayments.StyleController = Me.layoutcontrolMain
        Me.txtPrimaryPayments.TabIndex = 51
        '
        'txtSecondaryPayments
        '
        Me.txtSecondaryPayments.EditValue = "0.00"
        Me.txtSecondaryPayments.Enabled = False
        Me.txtSecondaryPayments.Location = New System.Drawing.Point(400, 792)
        Me.txtSecondaryPayments.Name = "txtSecondaryPayments"
        Me.txtSecondaryPayments.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtSecondaryPayments.Properties.Appearance.Options.UseBackColor = True
        Me.txtSecondaryPayments.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSecondaryPayments.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSecondaryPayments.Size = New System.Drawing.Size(91, 20)
        Me.txtSecondaryPayments.StyleController = Me.layoutcontrolMain
        Me.txtSecondaryPayments.TabIndex = 51
        '
        'txtTertiaryPayments
        '
        Me.txtTertiaryPayments.EditValue = "0.00"
        Me.txtTertiaryPayments.Enabled = False
        Me.txtTertiaryPayments.Location = New System.Drawing.Point(635, 792)
        Me.txtTertiaryPayments.Name = "txtTertiaryPayments"
        Me.txtTertiaryPayments.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtTertiaryPayments.Properties.Appearance.Options.UseBackColor = True
        Me.txtTertiaryPayments.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTertiaryPayments.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTertiaryPayments.Size = New System.Drawing.Size(92, 20)
        Me.txtTertiaryPayments.StyleController = Me.layoutcontrolMain
        Me.txtTertiaryPayments.TabIndex = 51
        '
        'txtAdjustments
        '
        Me.txtAdjustments.EditValue = "0.00"
        Me.txtAdjustments.Enabled = False
        Me.txtAdjustments.Location = New System.Drawing.Point(400, 768)
        Me.txtAdjustments.Name = "txtAdjustments"
        Me.txtAdjustments.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtAdjustments.Properties.Appearance.Options.UseBackColor = True
        Me.txtAdjustments.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAdjustments.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtAdjustments.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtAdjustments.Size = New System.Drawing.Size(91, 20)
        Me.txtAdjustments.StyleController = Me.layoutcontrolMain
        Me.txtAdjustments.TabIndex = 50
        '
        'txtCharges
        '
        Me.txtCharges.EditValue = "0.00"
        Me.txtCharges.Enabled = False
        Me.txtCharges.Location = New System.Drawing.Point(164, 768)
        Me.txtCharges.Name = "txtCharges"
        Me.txtCharges.Properties.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.txtCharges.Properties.Appearance.Options.UseBackColor = True
        Me.txtCharges.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCharges.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtCharges.Size = New System.Drawing.Size(92, 20)
        Me.txtCharges.StyleController = Me.layoutcontrolMain
        Me.txtCharges.TabIndex = 53
        '
        'dtpBillCreatedDate
        '
        Me.dtpBillCreatedDate.EditValue = Nothing
        Me.dtpBillCreatedDate.EnterMoveNextControl = True
        Me.dtpBillCreatedDate.Location = New System.Drawing.Point(164, 140)
        Me.dtpBillCreatedDate.MinimumSize = New System.Drawing.Size(114, 0)
        Me.dtpBillCreatedDate.Name = "dtpBillCreatedDate"
    End Sub

End Class
