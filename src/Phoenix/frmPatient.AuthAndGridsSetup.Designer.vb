Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmPatient

    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim DataGridViewCellStyle1 As New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As New System.Windows.Forms.DataGridViewCellStyle()
        '
        'txtAuthAllowedAmount
        '
        Me.txtAuthAllowedAmount.EnterMoveNextControl = true
        Me.txtAuthAllowedAmount.Location = New System.Drawing.Point(486, 60)
        Me.txtAuthAllowedAmount.Name = "txtAuthAllowedAmount"
        Me.txtAuthAllowedAmount.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtAuthAllowedAmount.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtAuthAllowedAmount.Properties.MaskSettings.Set("hideInsignificantZeros", false)
        Me.txtAuthAllowedAmount.Properties.MaskSettings.Set("autoHideDecimalSeparator", false)
        Me.txtAuthAllowedAmount.Properties.MaskSettings.Set("mask", "c")
        Me.txtAuthAllowedAmount.Properties.UseMaskAsDisplayFormat = true
        Me.txtAuthAllowedAmount.Size = New System.Drawing.Size(226, 20)
        Me.txtAuthAllowedAmount.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthAllowedAmount.TabIndex = 19
        '
        'txtAuthAmountUsed
        '
        Me.txtAuthAmountUsed.Enabled = false
        Me.txtAuthAmountUsed.Location = New System.Drawing.Point(662, 84)
        Me.txtAuthAmountUsed.Name = "txtAuthAmountUsed"
        Me.txtAuthAmountUsed.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthAmountUsed.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthAmountUsed.TabIndex = 25
        '
        'txtAuthAmountRemaining
        '
        Me.txtAuthAmountRemaining.Enabled = false
        Me.txtAuthAmountRemaining.Location = New System.Drawing.Point(662, 108)
        Me.txtAuthAmountRemaining.Name = "txtAuthAmountRemaining"
        Me.txtAuthAmountRemaining.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthAmountRemaining.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthAmountRemaining.TabIndex = 29
        '
        'txtAuthVisitsUsed
        '
        Me.txtAuthVisitsUsed.Enabled = false
        Me.txtAuthVisitsUsed.Location = New System.Drawing.Point(310, 84)
        Me.txtAuthVisitsUsed.Name = "txtAuthVisitsUsed"
        Me.txtAuthVisitsUsed.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthVisitsUsed.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthVisitsUsed.TabIndex = 30
        '
        'txtAuthVisitsRemaining
        '
        Me.txtAuthVisitsRemaining.Enabled = false
        Me.txtAuthVisitsRemaining.Location = New System.Drawing.Point(310, 108)
        Me.txtAuthVisitsRemaining.Name = "txtAuthVisitsRemaining"
        Me.txtAuthVisitsRemaining.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthVisitsRemaining.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthVisitsRemaining.TabIndex = 31
        '
        'txtAuthBillingsUsed
        '
        Me.txtAuthBillingsUsed.Enabled = false
        Me.txtAuthBillingsUsed.Location = New System.Drawing.Point(486, 84)
        Me.txtAuthBillingsUsed.Name = "txtAuthBillingsUsed"
        Me.txtAuthBillingsUsed.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthBillingsUsed.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthBillingsUsed.TabIndex = 32
        '
        'txtAuthBillingsRemaining
        '
        Me.txtAuthBillingsRemaining.Enabled = false
        Me.txtAuthBillingsRemaining.Location = New System.Drawing.Point(486, 108)
        Me.txtAuthBillingsRemaining.Name = "txtAuthBillingsRemaining"
        Me.txtAuthBillingsRemaining.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthBillingsRemaining.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthBillingsRemaining.TabIndex = 33
        '
        'txtAuthApptsRemaining
        '
        Me.txtAuthApptsRemaining.Enabled = false
        Me.txtAuthApptsRemaining.Location = New System.Drawing.Point(134, 108)
        Me.txtAuthApptsRemaining.Name = "txtAuthApptsRemaining"
        Me.txtAuthApptsRemaining.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthApptsRemaining.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthApptsRemaining.TabIndex = 34
        '
        'txtAuthApptsUsed
        '
        Me.txtAuthApptsUsed.Enabled = false
        Me.txtAuthApptsUsed.Location = New System.Drawing.Point(134, 84)
        Me.txtAuthApptsUsed.Name = "txtAuthApptsUsed"
        Me.txtAuthApptsUsed.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthApptsUsed.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthApptsUsed.TabIndex = 35
        '
        'cmdAuthCancel
        '
        Me.cmdAuthCancel.Location = New System.Drawing.Point(12, 132)
        Me.cmdAuthCancel.Name = "cmdAuthCancel"
        Me.cmdAuthCancel.Size = New System.Drawing.Size(348, 22)
        Me.cmdAuthCancel.StyleController = Me.LayoutControlAuthDetails
        Me.cmdAuthCancel.TabIndex = 36
        Me.cmdAuthCancel.Text = "Cancel"
        '
        'cmdAuthOK
        '
        Me.cmdAuthOK.Location = New System.Drawing.Point(364, 132)
        Me.cmdAuthOK.Name = "cmdAuthOK"
        Me.cmdAuthOK.Size = New System.Drawing.Size(348, 22)
        Me.cmdAuthOK.StyleController = Me.LayoutControlAuthDetails
        Me.cmdAuthOK.TabIndex = 37
        Me.cmdAuthOK.Text = "OK"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = false
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciAuthNumber, Me.lciAuthNote, Me.lciAuthInsurance, Me.lciAuthExpires, Me.lciAuthAllowedAmount, Me.lciVisitsAllowed, Me.lciAuthVisitsUsed, Me.lciAuthVisitsRemaining, Me.lciAuthApptsRemaining, Me.lciAuthApptsUsed, Me.lciAuthBillingsUsed, Me.lciAuthBillingsRemaining, Me.lciAuthAmountUsed, Me.lciAuthAmountRemaining, Me.lciAuthCancel, Me.lciAuthOK})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(724, 166)
        Me.Root.TextVisible = false
        '
        'lciAuthNumber
        '
        Me.lciAuthNumber.Control = Me.txtAuthNumber
        Me.lciAuthNumber.Location = New System.Drawing.Point(0, 0)
        Me.lciAuthNumber.Name = "lciAuthNumber"
        Me.lciAuthNumber.Size = New System.Drawing.Size(352, 24)
        Me.lciAuthNumber.Text = "Authorization Number"
        Me.lciAuthNumber.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthNote
        '
        Me.lciAuthNote.Control = Me.txtAuthNote
        Me.lciAuthNote.Location = New System.Drawing.Point(0, 24)
        Me.lciAuthNote.Name = "lciAuthNote"
        Me.lciAuthNote.Size = New System.Drawing.Size(352, 24)
        Me.lciAuthNote.Text = "Note"
        Me.lciAuthNote.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthInsurance
        '
        Me.lciAuthInsurance.Control = Me.cboAuthInsurance
        Me.lciAuthInsurance.Location = New System.Drawing.Point(352, 0)
        Me.lciAuthInsurance.Name = "lciAuthInsurance"
        Me.lciAuthInsurance.Size = New System.Drawing.Size(352, 24)
        Me.lciAuthInsurance.Text = "Authorization Insurance"
        Me.lciAuthInsurance.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthExpires
        '
        Me.lciAuthExpires.Control = Me.dtpAuthExpires
        Me.lciAuthExpires.Location = New System.Drawing.Point(352, 24)
        Me.lciAuthExpires.Name = "lciAuthExpires"
        Me.lciAuthExpires.Size = New System.Drawing.Size(352, 24)
        Me.lciAuthExpires.Text = "Authorization Expires"
        Me.lciAuthExpires.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthAllowedAmount
        '
        Me.lciAuthAllowedAmount.Control = Me.txtAuthAllowedAmount
        Me.lciAuthAllowedAmount.Location = New System.Drawing.Point(352, 48)
        Me.lciAuthAllowedAmount.Name = "lciAuthAllowedAmount"
        Me.lciAuthAllowedAmount.Size = New System.Drawing.Size(352, 24)
        Me.lciAuthAllowedAmount.Text = "Allowed $"
        Me.lciAuthAllowedAmount.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciVisitsAllowed
        '
        Me.lciVisitsAllowed.Control = Me.udAuthVisitsAllowed
        Me.lciVisitsAllowed.Location = New System.Drawing.Point(0, 48)
        Me.lciVisitsAllowed.Name = "lciVisitsAllowed"
        Me.lciVisitsAllowed.Size = New System.Drawing.Size(352, 24)
        Me.lciVisitsAllowed.Text = "Visits Allowed"
        Me.lciVisitsAllowed.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthVisitsUsed
        '
        Me.lciAuthVisitsUsed.Control = Me.txtAuthVisitsUsed
        Me.lciAuthVisitsUsed.Location = New System.Drawing.Point(176, 72)
        Me.lciAuthVisitsUsed.Name = "lciAuthVisitsUsed"
        Me.lciAuthVisitsUsed.Size = New System.Drawing.Size(176, 24)
        Me.lciAuthVisitsUsed.Text = "Visits Used"
        Me.lciAuthVisitsUsed.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthVisitsRemaining
        '
        Me.lciAuthVisitsRemaining.Control = Me.txtAuthVisitsRemaining
        Me.lciAuthVisitsRemaining.Location = New System.Drawing.Point(176, 96)
        Me.lciAuthVisitsRemaining.Name = "lciAuthVisitsRemaining"
        Me.lciAuthVisitsRemaining.Size = New System.Drawing.Size(176, 24)
        Me.lciAuthVisitsRemaining.Text = "Visits Remaining"
        Me.lciAuthVisitsRemaining.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthApptsRemaining
        '
        Me.lciAuthApptsRemaining.Control = Me.txtAuthApptsRemaining
        Me.lciAuthApptsRemaining.Location = New System.Drawing.Point(0, 96)
        Me.lciAuthApptsRemaining.Name = "lciAuthApptsRemaining"
        Me.lciAuthApptsRemaining.Size = New System.Drawing.Size(176, 24)
        Me.lciAuthApptsRemaining.Text = "Appointments Remaining"
        Me.lciAuthApptsRemaining.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthApptsUsed
        '
        Me.lciAuthApptsUsed.Control = Me.txtAuthApptsUsed
        Me.lciAuthApptsUsed.Location = New System.Drawing.Point(0, 72)
        Me.lciAuthApptsUsed.Name = "lciAuthApptsUsed"
        Me.lciAuthApptsUsed.Size = New System.Drawing.Size(176, 24)
        Me.lciAuthApptsUsed.Text = "Appointments Used"
        Me.lciAuthApptsUsed.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthBillingsUsed
        '
        Me.lciAuthBillingsUsed.Control = Me.txtAuthBillingsUsed
        Me.lciAuthBillingsUsed.Location = New System.Drawing.Point(352, 72)
        Me.lciAuthBillingsUsed.Name = "lciAuthBillingsUsed"
        Me.lciAuthBillingsUsed.Size = New System.Drawing.Size(176, 24)
        Me.lciAuthBillingsUsed.Text = "Billings Used"
        Me.lciAuthBillingsUsed.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthBillingsRemaining
        '
        Me.lciAuthBillingsRemaining.Control = Me.txtAuthBillingsRemaining
        Me.lciAuthBillingsRemaining.Location = New System.Drawing.Point(352, 96)
        Me.lciAuthBillingsRemaining.Name = "lciAuthBillingsRemaining"
        Me.lciAuthBillingsRemaining.Size = New System.Drawing.Size(176, 24)
        Me.lciAuthBillingsRemaining.Text = "Billings Remaining"
        Me.lciAuthBillingsRemaining.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthAmountUsed
        '
        Me.lciAuthAmountUsed.Control = Me.txtAuthAmountUsed
        Me.lciAuthAmountUsed.Location = New System.Drawing.Point(528, 72)
        Me.lciAuthAmountUsed.Name = "lciAuthAmountUsed"
        Me.lciAuthAmountUsed.Size = New System.Drawing.Size(176, 24)
        Me.lciAuthAmountUsed.Text = "$ Used"
        Me.lciAuthAmountUsed.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthAmountRemaining
        '
        Me.lciAuthAmountRemaining.Control = Me.txtAuthAmountRemaining
        Me.lciAuthAmountRemaining.Location = New System.Drawing.Point(528, 96)
        Me.lciAuthAmountRemaining.Name = "lciAuthAmountRemaining"
        Me.lciAuthAmountRemaining.Size = New System.Drawing.Size(176, 24)
        Me.lciAuthAmountRemaining.Text = "$ Remaining"
        Me.lciAuthAmountRemaining.TextSize = New System.Drawing.Size(118, 13)
        '
        'lciAuthCancel
        '
        Me.lciAuthCancel.Control = Me.cmdAuthCancel
        Me.lciAuthCancel.Location = New System.Drawing.Point(0, 120)
        Me.lciAuthCancel.Name = "lciAuthCancel"
        Me.lciAuthCancel.Size = New System.Drawing.Size(352, 26)
        Me.lciAuthCancel.TextVisible = false
        '
        'lciAuthOK
        '
        Me.lciAuthOK.Control = Me.cmdAuthOK
        Me.lciAuthOK.Location = New System.Drawing.Point(352, 120)
        Me.lciAuthOK.Name = "lciAuthOK"
        Me.lciAuthOK.Size = New System.Drawing.Size(352, 26)
        Me.lciAuthOK.TextVisible = false
        '
        'gridDx
        '
        Me.gridDx.Location = New System.Drawing.Point(36, 894)
        Me.gridDx.MainView = Me.viewDx
        Me.gridDx.Name = "gridDx"
        Me.gridDx.Size = New System.Drawing.Size(1066, 165)
        Me.gridDx.TabIndex = 234
        Me.gridDx.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewDx})
        '
        'viewDx
        '
        Me.viewDx.GridControl = Me.gridDx
        Me.viewDx.Name = "viewDx"
        Me.viewDx.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewDx.OptionsCustomization.AllowSort = false
        Me.viewDx.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.viewDx.OptionsView.ShowGroupPanel = false
        '
        'dtpCaseExpirationDate
        '
        Me.dtpCaseExpirationDate.EditValue = Nothing
        Me.dtpCaseExpirationDate.Location = New System.Drawing.Point(638, 570)
        Me.dtpCaseExpirationDate.Name = "dtpCaseExpirationDate"
        EditorButtonImageOptions1.Image = My.Resources.Resources.calendar
        Me.dtpCaseExpirationDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, true, true, false, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseExpirationDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        Me.dtpCaseExpirationDate.Size = New System.Drawing.Size(476, 22)
        Me.dtpCaseExpirationDate.StyleController = Me.LayoutControlPatients
        Me.dtpCaseExpirationDate.TabIndex = 232
        '
        'txtCaseSecondaryInsuranceName
        '
        Me.txtCaseSecondaryInsuranceName.Enabled = false
        Me.txtCaseSecondaryInsuranceName.Location = New System.Drawing.Point(682, 630)
        Me.txtCaseSecondaryInsuranceName.Name = "txtCaseSecondaryInsuranceName"
        Me.txtCaseSecondaryInsuranceName.Properties.ReadOnly = true
        Me.txtCaseSecondaryInsuranceName.Size = New System.Drawing.Size(209, 20)
        Me.txtCaseSecondaryInsuranceName.StyleController = Me.LayoutControlPatients
        Me.txtCaseSecondaryInsuranceName.TabIndex = 230
        Me.txtCaseSecondaryInsuranceName.TabStop = false
        '
        'txtCaseTertiaryInsName
        '
        Me.txtCaseTertiaryInsName.Enabled = false
        Me.txtCaseTertiaryInsName.Location = New System.Drawing.Point(678, 630)
        Me.txtCaseTertiaryInsName.Name = "txtCaseTertiaryInsName"
        Me.txtCaseTertiaryInsName.Properties.ReadOnly = true
        Me.txtCaseTertiaryInsName.Size = New System.Drawing.Size(223, 20)
        Me.txtCaseTertiaryInsName.StyleController = Me.LayoutControlPatients
        Me.txtCaseTertiaryInsName.TabIndex = 231
        Me.txtCaseTertiaryInsName.TabStop = false
        '
        'txtCasePrimaryInsuranceName
        '
        Me.txtCasePrimaryInsuranceName.Enabled = false
        Me.txtCasePrimaryInsuranceName.Location = New System.Drawing.Point(700, 630)
        Me.txtCasePrimaryInsuranceName.Name = "txtCasePrimaryInsuranceName"
        Me.txtCasePrimaryInsuranceName.Properties.ReadOnly = true
        Me.txtCasePrimaryInsuranceName.Size = New System.Drawing.Size(289, 20)
        Me.txtCasePrimaryInsuranceName.StyleController = Me.LayoutControlPatients
        Me.txtCasePrimaryInsuranceName.TabIndex = 229
        Me.txtCasePrimaryInsuranceName.TabStop = false
        '
        'lupCaseQCode
        '
        Me.lupCaseQCode.EnterMoveNextControl = true
        Me.lupCaseQCode.FriendlyName = ""
        Me.lupCaseQCode.Location = New System.Drawing.Point(181, 522)
        Me.lupCaseQCode.Name = "lupCaseQCode"
        Me.lupCaseQCode.Properties.AllowMouseWheel = false
        Me.lupCaseQCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCaseQCode.Properties.CharacterCasing = CharacterCasing.Upper
        Me.lupCaseQCode.Properties.NullText = ""
        Me.lupCaseQCode.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupCaseQCode.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupCaseQCode.RefreshDataSourceAction = Nothing
        Me.lupCaseQCode.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseQCode.ShowEditButton = false
        Me.lupCaseQCode.ShowInsertButton = false
        Me.lupCaseQCode.Size = New System.Drawing.Size(296, 20)
        Me.lupCaseQCode.StyleController = Me.LayoutControlPatients
        Me.lupCaseQCode.TabIndex = 227
        '
        'lupRPEmployer
        '
        Me.lupRPEmployer.EnterMoveNextControl = true
        Me.lupRPEmployer.FriendlyName = ""
        Me.lupRPEmployer.Location = New System.Drawing.Point(193, 2037)
        Me.lupRPEmployer.Name = "lupRPEmployer"
        Me.lupRPEmployer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupRPEmployer.Properties.NullText = ""
        Me.lupRPEmployer.RefreshDataSourceAction = Nothing
        Me.lupRPEmployer.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupRPEmployer.ShowEditButton = false
        Me.lupRPEmployer.ShowInsertButton = false
        Me.lupRPEmployer.Size = New System.Drawing.Size(909, 20)
        Me.lupRPEmployer.StyleController = Me.LayoutControlPatients
        Me.lupRPEmployer.TabIndex = 226
        '
        'lupArStatusCode
        '
        Me.lupArStatusCode.EnterMoveNextControl = true
        Me.lupArStatusCode.FriendlyName = ""
        Me.lupArStatusCode.Location = New System.Drawing.Point(725, 1825)
        Me.lupArStatusCode.Name = "lupArStatusCode"
        Me.lupArStatusCode.Properties.AllowMouseWheel = false
        Me.lupArStatusCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupArStatusCode.Properties.NullText = ""
        Me.lupArStatusCode.RefreshDataSourceAction = Nothing
        Me.lupArStatusCode.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupArStatusCode.ShowEditButton = false
        Me.lupArStatusCode.ShowInsertButton = false
        Me.lupArStatusCode.Size = New System.Drawing.Size(377, 20)
        Me.lupArStatusCode.StyleController = Me.LayoutControlPatients
        Me.lupArStatusCode.TabIndex = 225
        '
        'lupPatCat2
        '
        Me.lupPatCat2.EnterMoveNextControl = true
        Me.lupPatCat2.FriendlyName = ""
        Me.lupPatCat2.Location = New System.Drawing.Point(608, 314)
        Me.lupPatCat2.Name = "lupPatCat2"
        Me.lupPatCat2.Properties.AllowMouseWheel = false
        Me.lupPatCat2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPatCat2.Properties.NullText = ""
        Me.lupPatCat2.RefreshDataSourceAction = Nothing
        Me.lupPatCat2.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupPatCat2.ShowEditButton = false
        Me.lupPatCat2.ShowInsertButton = false
        Me.lupPatCat2.Size = New System.Drawing.Size(279, 20)
        Me.lupPatCat2.StyleController = Me.LayoutControlPatients
        Me.lupPatCat2.TabIndex = 224
        '
        'lupPatCat1
        '
        Me.lupPatCat1.EnterMoveNextControl = true
        Me.lupPatCat1.FriendlyName = ""
        Me.lupPatCat1.Location = New System.Drawing.Point(181, 314)
        Me.lupPatCat1.Name = "lupPatCat1"
        Me.lupPatCat1.Properties.AllowMouseWheel = false
        Me.lupPatCat1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPatCat1.Properties.NullText = ""
        Me.lupPatCat1.RefreshDataSourceAction = Nothing
        Me.lupPatCat1.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupPatCat1.ShowEditButton = false
        Me.lupPatCat1.ShowInsertButton = false
        Me.lupPatCat1.Size = New System.Drawing.Size(266, 20)
        Me.lupPatCat1.StyleController = Me.LayoutControlPatients
        Me.lupPatCat1.TabIndex = 223
        '
        'flxWarnings
        '
        Me.flxWarnings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxWarnings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colWarningUID, Me.colWarningCaseUID, Me.colWarningCodeUID, Me.colWarningCode, Me.colWarningCodeLoaded, Me.colWarningLookup, Me.colWarningType, Me.colWarningOnPatient, Me.colWarningOnAppt, Me.colWarningOnBill, Me.colWarningOnNote, Me.colWarningCase, Me.colWarningExpires, Me.colWarningExpiresLookup, Me.colWarningChanged})
        Me.flxWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxWarnings.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.flxWarnings.Location = New System.Drawing.Point(24, 2383)
        Me.flxWarnings.Name = "flxWarnings"
        Me.flxWarnings.RowHeadersVisible = false
        Me.flxWarnings.Size = New System.Drawing.Size(1090, 196)
        Me.flxWarnings.TabIndex = 220
        '
        'colWarningUID
        '
        Me.colWarningUID.HeaderText = "UID"
        Me.colWarningUID.Name = "colWarningUID"
        Me.colWarningUID.Visible = false
        '
        'colWarningCaseUID
        '
        Me.colWarningCaseUID.HeaderText = "Case UID"
        Me.colWarningCaseUID.Name = "colWarningCaseUID"
        Me.colWarningCaseUID.Visible = false
        '
        'colWarningCodeUID
        '
        Me.colWarningCodeUID.HeaderText = "Code UID"
        Me.colWarningCodeUID.Name = "colWarningCodeUID"
        Me.colWarningCodeUID.Visible = false
        '
        'colWarningCode
        '
        Me.colWarningCode.HeaderText = "Warning Code"
        Me.colWarningCode.Name = "colWarningCode"
        '
        'colWarningCodeLoaded
        '
        Me.colWarningCodeLoaded.HeaderText = "Original Warning Code"
        Me.colWarningCodeLoaded.Name = "colWarningCodeLoaded"
        Me.colWarningCodeLoaded.Visible = false
        '
        'colWarningLookup
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = "..."
        Me.colWarningLookup.DefaultCellStyle = DataGridViewCellStyle1
        Me.colWarningLookup.HeaderText = "..."
        Me.colWarningLookup.Name = "colWarningLookup"
        Me.colWarningLookup.UseColumnTextForButtonValue = true
        Me.colWarningLookup.Width = 25
        '
        'colWarningType
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Silver
        Me.colWarningType.DefaultCellStyle = DataGridViewCellStyle2
        Me.colWarningType.HeaderText = "Triggers If"
        Me.colWarningType.Name = "colWarningType"
        Me.colWarningType.ReadOnly = true
        Me.colWarningType.Width = 150
        '
        'colWarningOnPatient
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle3.NullValue = false
        Me.colWarningOnPatient.DefaultCellStyle = DataGridViewCellStyle3
        Me.colWarningOnPatient.HeaderText = "On Patient"
        Me.colWarningOnPatient.Name = "colWarningOnPatient"
        Me.colWarningOnPatient.ReadOnly = true
        Me.colWarningOnPatient.Width = 65
        '
        'colWarningOnAppt
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle4.NullValue = false
        Me.colWarningOnAppt.DefaultCellStyle = DataGridViewCellStyle4
        Me.colWarningOnAppt.HeaderText = "On Appt"
        Me.colWarningOnAppt.Name = "colWarningOnAppt"
        Me.colWarningOnAppt.ReadOnly = true
        Me.colWarningOnAppt.Width = 65
        '
        'colWarningOnBill
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle5.NullValue = false
        Me.colWarningOnBill.DefaultCellStyle = DataGridViewCellStyle5
        Me.colWarningOnBill.HeaderText = "On Bill"
        Me.colWarningOnBill.Name = "colWarningOnBill"
        Me.colWarningOnBill.ReadOnly = true
        Me.colWarningOnBill.Width = 50
        '
        'colWarningOnNote
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle6.NullValue = false
        Me.colWarningOnNote.DefaultCellStyle = DataGridViewCellStyle6
        Me.colWarningOnNote.HeaderText = "On SOAP"
        Me.colWarningOnNote.Name = "colWarningOnNote"
        Me.colWarningOnNote.ReadOnly = true
        Me.colWarningOnNote.Width = 60
        '
        'colWarningCase
        '
        Me.colWarningCase.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colWarningCase.HeaderText = "Case"
        Me.colWarningCase.Name = "colWarningCase"
        '
        'colWarningExpires
        '
        Me.colWarningExpires.HeaderText = "Expires"
        Me.colWarningExpires.Name = "colWarningExpires"
        '
        'colWarningExpiresLookup
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = "..."
        Me.colWarningExpiresLookup.DefaultCellStyle = DataGridViewCellStyle7
        Me.colWarningExpiresLookup.HeaderText = "..."
        Me.colWarningExpiresLookup.Name = "colWarningExpiresLookup"
        Me.colWarningExpiresLookup.UseColumnTextForButtonValue = true
        Me.colWarningExpiresLookup.Width = 25
        '
        'colWarningChanged
        '
        Me.colWarningChanged.HeaderText = "Changed"
        Me.colWarningChanged.Name = "colWarningChanged"
        Me.colWarningChanged.Visible = false
        '
        'flxPatientNotes
        '
        Me.flxPatientNotes.AllowUserToAddRows = false
        Me.flxPatientNotes.AllowUserToDeleteRows = false
        Me.flxPatientNotes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxPatientNotes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNoteUID, Me.colNoteTitle, Me.colNoteCreatedOn, Me.colNoteCreatedBy, Me.colNoteModifiedOn, Me.colNoteModifiedBy, Me.colNoteBilling, Me.colNoteApptIID})
        Me.flxPatientNotes.Location = New System.Drawing.Point(24, 2829)
        Me.flxPatientNotes.MultiSelect = false
        Me.flxPatientNotes.Name = "flxPatientNotes"
        Me.flxPatientNotes.RowHeadersWidth = 20
        Me.flxPatientNotes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxPatientNotes.Size = New System.Drawing.Size(1090, 146)
        Me.flxPatientNotes.TabIndex = 218
        '
        'colNoteUID
        '
        Me.colNoteUID.HeaderText = "UID"
        Me.colNoteUID.Name = "colNoteUID"
        Me.colNoteUID.Visible = false
        '
        'colNoteTitle
        '
        Me.colNoteTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colNoteTitle.HeaderText = "Title"
        Me.colNoteTitle.Name = "colNoteTitle"
        Me.colNoteTitle.ReadOnly = true
        '
        'colNoteCreatedOn
        '
        Me.colNoteCreatedOn.HeaderText = "Created On"
        Me.colNoteCreatedOn.Name = "colNoteCreatedOn"
        Me.colNoteCreatedOn.ReadOnly = true
        Me.colNoteCreatedOn.Width = 120
        '
        'colNoteCreatedBy
        '
        Me.colNoteCreatedBy.HeaderText = "Created By"
        Me.colNoteCreatedBy.Name = "colNoteCreatedBy"
        Me.colNoteCreatedBy.ReadOnly = true
        '
        'colNoteModifiedOn
        '
        Me.colNoteModifiedOn.HeaderText = "Modified On"
        Me.colNoteModifiedOn.Name = "colNoteModifiedOn"
        Me.colNoteModifiedOn.ReadOnly = true
        Me.colNoteModifiedOn.Width = 120
        '
        'colNoteModifiedBy
        '
        Me.colNoteModifiedBy.HeaderText = "Modified By"
        Me.colNoteModifiedBy.Name = "colNoteModifiedBy"
        Me.colNoteModifiedBy.ReadOnly = true
        '
        'colNoteBilling
        '
        Me.colNoteBilling.HeaderText = "Billing"
        Me.colNoteBilling.Name = "colNoteBilling"
        Me.colNoteBilling.ReadOnly = true
        Me.colNoteBilling.Visible = false
        '
        'colNoteApptIID
        '
        Me.colNoteApptIID.HeaderText = "Appointment ID"
        Me.colNoteApptIID.Name = "colNoteApptIID"
        Me.colNoteApptIID.ReadOnly = true
        Me.colNoteApptIID.Visible = false
        '
        'lupCasePrimarySubscriberPatient
        '
        Me.lupCasePrimarySubscriberPatient.EnterMoveNextControl = true
        Me.lupCasePrimarySubscriberPatient.FriendlyName = ""
        Me.lupCasePrimarySubscriberPatient.Location = New System.Drawing.Point(193, 800)
        Me.lupCasePrimarySubscriberPatient.Name = "lupCasePrimarySubscriberPatient"
        Me.lupCasePrimarySubscriberPatient.Properties.AllowMouseWheel = false
        Me.lupCasePrimarySubscriberPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCasePrimarySubscriberPatient.Properties.NullText = ""
        Me.lupCasePrimarySubscriberPatient.RefreshDataSourceAction = Nothing
        Me.lupCasePrimarySubscriberPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCasePrimarySubscriberPatient.ShowEditButton = false
        Me.lupCasePrimarySubscriberPatient.ShowInsertButton = false
        Me.lupCasePrimarySubscriberPatient.Size = New System.Drawing.Size(346, 20)
        Me.lupCasePrimarySubscriberPatient.StyleController = Me.LayoutControlPatients
        Me.lupCasePrimarySubscriberPatient.TabIndex = 213
        '
        'lupCasePrimarySubscriberGuarantor
        '
        Me.lupCasePrimarySubscriberGuarantor.EnterMoveNextControl = true
        Me.lupCasePrimarySubscriberGuarantor.FriendlyName = ""
        Me.lupCasePrimarySubscriberGuarantor.Location = New System.Drawing.Point(700, 800)
        Me.lupCasePrimarySubscriberGuarantor.Name = "lupCasePrimarySubscriberGuarantor"
        Me.lupCasePrimarySubscriberGuarantor.Properties.AllowMouseWheel = false
        Me.lupCasePrimarySubscriberGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCasePrimarySubscriberGuarantor.Properties.NullText = ""
        Me.lupCasePrimarySubscriberGuarantor.RefreshDataSourceAction = Nothing
        Me.lupCasePrimarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCasePrimarySubscriberGuarantor.ShowEditButton = false
        Me.lupCasePrimarySubscriberGuarantor.ShowInsertButton = false
        Me.lupCasePrimarySubscriberGuarantor.Size = New System.Drawing.Size(402, 20)
        Me.lupCasePrimarySubscriberGuarantor.StyleController = Me.LayoutControlPatients
        Me.lupCasePrimarySubscriberGuarantor.TabIndex = 214
        '
        'flxEligibility
        '
        Me.flxEligibility.AllowUserToAddRows = false
        Me.flxEligibility.AllowUserToDeleteRows = false
        Me.flxEligibility.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxEligibility.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEligibilityUID, Me.colEligibilityEligible, Me.colEligibilityCheckedBy, Me.colEligibilityCheckedOn, Me.colEligibilityInsurance, Me.colEligibilityHomePlan, Me.colEligibilityCoPay, Me.colEligibilityCoInsurance, Me.colEligibilityDeductible})
        Me.flxEligibility.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxEligibility.Location = New System.Drawing.Point(36, 1325)
        Me.flxEligibility.Name = "flxEligibility"
        Me.flxEligibility.ReadOnly = true
        Me.flxEligibility.RowHeadersVisible = false
        Me.flxEligibility.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxEligibility.Size = New System.Drawing.Size(1066, 166)
        Me.flxEligibility.TabIndex = 216
        '
        'colEligibilityUID
        '
        Me.colEligibilityUID.HeaderText = "UID"
        Me.colEligibilityUID.Name = "colEligibilityUID"
        Me.colEligibilityUID.ReadOnly = true
        Me.colEligibilityUID.Visible = false
        '
        'colEligibilityEligible
        '
        Me.colEligibilityEligible.HeaderText = "Eligible"
        Me.colEligibilityEligible.Name = "colEligibilityEligible"
        Me.colEligibilityEligible.ReadOnly = true
        Me.colEligibilityEligible.Width = 50
        '
        'colEligibilityCheckedBy
        '
        Me.colEligibilityCheckedBy.HeaderText = "Checked By"
        Me.colEligibilityCheckedBy.Name = "colEligibilityCheckedBy"
        Me.colEligibilityCheckedBy.ReadOnly = true
        Me.colEligibilityCheckedBy.Width = 90
        '
        'colEligibilityCheckedOn
        '
        Me.colEligibilityCheckedOn.HeaderText = "Checked On"
        Me.colEligibilityCheckedOn.Name = "colEligibilityCheckedOn"
        Me.colEligibilityCheckedOn.ReadOnly = true
        Me.colEligibilityCheckedOn.Width = 90
        '
        'colEligibilityInsurance
        '
        Me.colEligibilityInsurance.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colEligibilityInsurance.HeaderText = "Insurance"
        Me.colEligibilityInsurance.Name = "colEligibilityInsurance"
        Me.colEligibilityInsurance.ReadOnly = true
        '
        'colEligibilityHomePlan
        '
        Me.colEligibilityHomePlan.HeaderText = "Plan"
        Me.colEligibilityHomePlan.Name = "colEligibilityHomePlan"
        Me.colEligibilityHomePlan.ReadOnly = true
        Me.colEligibilityHomePlan.Width = 90
        '
        'colEligibilityCoPay
        '
        Me.colEligibilityCoPay.HeaderText = "Copay"
        Me.colEligibilityCoPay.Name = "colEligibilityCoPay"
        Me.colEligibilityCoPay.ReadOnly = true
        Me.colEligibilityCoPay.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEligibilityCoPay.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colEligibilityCoPay.Width = 60
        '
        'colEligibilityCoInsurance
        '
        Me.colEligibilityCoInsurance.HeaderText = "Co-Ins"
        Me.colEligibilityCoInsurance.Name = "colEligibilityCoInsurance"
        Me.colEligibilityCoInsurance.ReadOnly = true
        Me.colEligibilityCoInsurance.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEligibilityCoInsurance.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colEligibilityCoInsurance.Width = 60
        '
        'colEligibilityDeductible
        '
        Me.colEligibilityDeductible.HeaderText = "Deductible"
        Me.colEligibilityDeductible.Name = "colEligibilityDeductible"
        Me.colEligibilityDeductible.ReadOnly = true
        Me.colEligibilityDeductible.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEligibilityDeductible.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colEligibilityDeductible.Width = 70
        '
        'lupRPPatient
        '
        Me.lupRPPatient.EditValue = ""
        Me.lupRPPatient.EnterMoveNextControl = true
        Me.lupRPPatient.FriendlyName = ""
        Me.lupRPPatient.Location = New System.Drawing.Point(193, 1965)
        Me.lupRPPatient.Name = "lupRPPatient"
        Me.lupRPPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupRPPatient.Properties.NullText = ""
        Me.lupRPPatient.RefreshDataSourceAction = Nothing
        Me.lupRPPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupRPPatient.ShowEditButton = false
        Me.lupRPPatient.ShowInsertButton = false
        Me.lupRPPatient.Size = New System.Drawing.Size(909, 20)
        Me.lupRPPatient.StyleController = Me.LayoutControlPatients
        Me.lupRPPatient.TabIndex = 209
        '
        'lupRPGuarantor
        '
        Me.lupRPGuarantor.EditValue = ""
        Me.lupRPGuarantor.EnterMoveNextControl = true
        Me.lupRPGuarantor.FriendlyName = ""
        Me.lupRPGuarantor.Location = New System.Drawing.Point(193, 1989)
        Me.lupRPGuarantor.Name = "lupRPGuarantor"
        Me.lupRPGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupRPGuarantor.Properties.NullText = ""
        Me.lupRPGuarantor.RefreshDataSourceAction = Nothing
        Me.lupRPGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupRPGuarantor.ShowEditButton = false
        Me.lupRPGuarantor.ShowInsertButton = false
        Me.lupRPGuarantor.Size = New System.Drawing.Size(909, 20)
        Me.lupRPGuarantor.StyleController = Me.LayoutControlPatients
        Me.lupRPGuarantor.TabIndex = 210
        '
        'lupRPAttorney
        '
        Me.lupRPAttorney.EditValue = ""
        Me.lupRPAttorney.EnterMoveNextControl = true
        Me.lupRPAttorney.FriendlyName = ""
        Me.lupRPAttorney.Location = New System.Drawing.Point(193, 2013)
        Me.lupRPAttorney.Name = "lupRPAttorney"
        Me.lupRPAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupRPAttorney.Properties.NullText = ""
        Me.lupRPAttorney.RefreshDataSourceAction = Nothing
        Me.lupRPAttorney.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupRPAttorney.ShowEditButton = false
        Me.lupRPAttorney.ShowInsertButton = false
        Me.lupRPAttorney.Size = New System.Drawing.Size(909, 20)
        Me.lupRPAttorney.StyleController = Me.LayoutControlPatients
        Me.lupRPAttorney.TabIndex = 211
        '
        'lupCaseReferringProvider
        '
        Me.lupCaseReferringProvider.EnterMoveNextControl = true
        Me.lupCaseReferringProvider.FriendlyName = "Referring Provider"
        Me.lupCaseReferringProvider.Location = New System.Drawing.Point(193, 1729)
        Me.lupCaseReferringProvider.Name = "lupCaseReferringProvider"
        Me.lupCaseReferringProvider.Properties.AllowMouseWheel = false
        Me.lupCaseReferringProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCaseReferringProvider.Properties.NullText = ""
        Me.lupCaseReferringProvider.RefreshDataSourceAction = Nothing
        Me.lupCaseReferringProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseReferringProvider.ShowEditButton = false
        Me.lupCaseReferringProvider.ShowInsertButton = false
        Me.lupCaseReferringProvider.Size = New System.Drawing.Size(371, 20)
        Me.lupCaseReferringProvider.StyleController = Me.LayoutControlPatients
        Me.lupCaseReferringProvider.TabIndex = 207
        '
        'lupCaseAttorney
        '
        Me.lupCaseAttorney.EnterMoveNextControl = true
        Me.lupCaseAttorney.FriendlyName = "Attorney"
        Me.lupCaseAttorney.Location = New System.Drawing.Point(725, 1801)
        Me.lupCaseAttorney.Name = "lupCaseAttorney"
        Me.lupCaseAttorney.Properties.AllowMouseWheel = false
        Me.lupCaseAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCaseAttorney.Properties.NullText = ""
        Me.lupCaseAttorney.RefreshDataSourceAction = Nothing
        Me.lupCaseAttorney.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseAttorney.ShowEditButton = false
        Me.lupCaseAttorney.ShowInsertButton = false
        Me.lupCaseAttorney.Size = New System.Drawing.Size(377, 20)
        Me.lupCaseAttorney.StyleController = Me.LayoutControlPatients
        Me.lupCaseAttorney.TabIndex = 206
        '
        'lupCaseSupervisingProvider
        '
        Me.lupCaseSupervisingProvider.EnterMoveNextControl = true
        Me.lupCaseSupervisingProvider.FriendlyName = "Supervising Provider"
        Me.lupCaseSupervisingProvider.Location = New System.Drawing.Point(725, 1729)
        Me.lupCaseSupervisingProvider.Name = "lupCaseSupervisingProvider"
        Me.lupCaseSupervisingProvider.Properties.AllowMouseWheel = false
        Me.lupCaseSupervisingProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCaseSupervisingProvider.Properties.NullText = ""
        Me.lupCaseSupervisingProvider.RefreshDataSourceAction = Nothing
        Me.lupCaseSupervisingProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseSupervisingProvider.ShowEditButton = false
        Me.lupCaseSupervisingProvider.ShowInsertButton = false
        Me.lupCaseSupervisingProvider.Size = New System.Drawing.Size(377, 20)
        Me.lupCaseSupervisingProvider.StyleController = Me.LayoutControlPatients
        Me.lupCaseSupervisingProvider.TabIndex = 205
        '
        'lupCaseDefaultProvider
        '
        Me.lupCaseDefaultProvider.EnterMoveNextControl = true
        Me.lupCaseDefaultProvider.FriendlyName = "Default Provider"
        Me.lupCaseDefaultProvider.Location = New System.Drawing.Point(193, 1705)
        Me.lupCaseDefaultProvider.Name = "lupCaseDefaultProvider"
        Me.lupCaseDefaultProvider.Properties.AllowMouseWheel = false
        Me.lupCaseDefaultProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCaseDefaultProvider.Properties.NullText = ""
        Me.lupCaseDefaultProvider.RefreshDataSourceAction = Nothing
        Me.lupCaseDefaultProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseDefaultProvider.ShowEditButton = false
        Me.lupCaseDefaultProvider.ShowInsertButton = false
        Me.lupCaseDefaultProvider.Size = New System.Drawing.Size(371, 20)
        Me.lupCaseDefaultProvider.StyleController = Me.LayoutControlPatients
        Me.lupCaseDefaultProvider.TabIndex = 204
        '
        'lupCasePCP
        '
        Me.lupCasePCP.EnterMoveNextControl = true
        Me.lupCasePCP.FriendlyName = "Primary Care Provider"
        Me.lupCasePCP.Location = New System.Drawing.Point(193, 1753)
        Me.lupCasePCP.Name = "lupCasePCP"
        Me.lupCasePCP.Properties.AllowMouseWheel = false
        Me.lupCasePCP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    End Sub

End Class
