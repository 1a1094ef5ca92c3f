Partial Class frmProvider
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.lupQualifier2.Name = "lupQualifier2"
        Me.lupQualifier2.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQualifier2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupQualifier2.Properties.NullText = ""
        Me.lupQualifier2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupQualifier2.Size = New System.Drawing.Size(355, 20)
        Me.lupQualifier2.StyleController = Me.LayoutControlProvider
        Me.lupQualifier2.TabIndex = 39
        '
        'lupQualifier1
        '
        Me.lupQualifier1.EnterMoveNextControl = True
        Me.lupQualifier1.Location = New System.Drawing.Point(126, 356)
        Me.lupQualifier1.Name = "lupQualifier1"
        Me.lupQualifier1.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQualifier1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupQualifier1.Properties.NullText = ""
        Me.lupQualifier1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupQualifier1.Size = New System.Drawing.Size(355, 20)
        Me.lupQualifier1.StyleController = Me.LayoutControlProvider
        Me.lupQualifier1.TabIndex = 38
        '
        'lupExQ2
        '
        Me.lupExQ2.EditValue = ""
        Me.lupExQ2.EnterMoveNextControl = True
        Me.lupExQ2.Location = New System.Drawing.Point(599, 650)
        Me.lupExQ2.Name = "lupExQ2"
        Me.lupExQ2.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupExQ2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupExQ2.Properties.NullText = ""
        Me.lupExQ2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupExQ2.Size = New System.Drawing.Size(136, 20)
        Me.lupExQ2.StyleController = Me.LayoutControlProvider
        Me.lupExQ2.TabIndex = 37
        '
        'lupExQ1
        '
        Me.lupExQ1.EnterMoveNextControl = True
        Me.lupExQ1.Location = New System.Drawing.Point(599, 626)
        Me.lupExQ1.Name = "lupExQ1"
        Me.lupExQ1.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupExQ1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupExQ1.Properties.NullText = ""
        Me.lupExQ1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupExQ1.Size = New System.Drawing.Size(136, 20)
        Me.lupExQ1.StyleController = Me.LayoutControlProvider
        Me.lupExQ1.TabIndex = 36
        '
        'txtExID2
        '
        Me.txtExID2.EnterMoveNextControl = True
        Me.txtExID2.Location = New System.Drawing.Point(841, 650)
        Me.txtExID2.Name = "txtExID2"
        Me.txtExID2.Size = New System.Drawing.Size(93, 20)
        Me.txtExID2.StyleController = Me.LayoutControlProvider
        Me.txtExID2.TabIndex = 33
        '
        'txtExID1
        '
        Me.txtExID1.EnterMoveNextControl = True
        Me.txtExID1.Location = New System.Drawing.Point(841, 626)
        Me.txtExID1.Name = "txtExID1"
        Me.txtExID1.Size = New System.Drawing.Size(93, 20)
        Me.txtExID1.StyleController = Me.LayoutControlProvider
        Me.txtExID1.TabIndex = 32
        '
        'txtExTaxonomy
        '
        Me.txtExTaxonomy.EnterMoveNextControl = True
        Me.txtExTaxonomy.Location = New System.Drawing.Point(841, 602)
        Me.txtExTaxonomy.Name = "txtExTaxonomy"
        Me.txtExTaxonomy.Properties.MaxLength = 10
        Me.txtExTaxonomy.Size = New System.Drawing.Size(93, 20)
        Me.txtExTaxonomy.StyleController = Me.LayoutControlProvider
        Me.txtExTaxonomy.TabIndex = 30
        '
        'txtEXNPI
        '
        Me.txtEXNPI.EnterMoveNextControl = True
        Me.txtEXNPI.Location = New System.Drawing.Point(599, 602)
        Me.txtEXNPI.Name = "txtEXNPI"
        Me.txtEXNPI.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtEXNPI.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtEXNPI.Properties.MaskSettings.Set("mask", "0000000000")
        Me.txtEXNPI.Properties.MaxLength = 10
        Me.txtEXNPI.Size = New System.Drawing.Size(136, 20)
        Me.txtEXNPI.StyleController = Me.LayoutControlProvider
        Me.txtEXNPI.TabIndex = 29
        '
        'sluExInsuranceCategory
        '
        Me.sluExInsuranceCategory.EnterMoveNextControl = True
        Me.sluExInsuranceCategory.Location = New System.Drawing.Point(599, 506)
        Me.sluExInsuranceCategory.Name = "sluExInsuranceCategory"
        Me.sluExInsuranceCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluExInsuranceCategory.Properties.NullText = ""
        Me.sluExInsuranceCategory.Properties.PopupView = Me.SearchLookUpEdit2View
        Me.sluExInsuranceCategory.Size = New System.Drawing.Size(335, 20)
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
        Me.sluExInsurance.Location = New System.Drawing.Point(599, 482)
        Me.sluExInsurance.Name = "sluExInsurance"
        Me.sluExInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluExInsurance.Properties.NullText = ""
        Me.sluExInsurance.Properties.PopupView = Me.SearchLookUpEdit1View
        Me.sluExInsurance.Properties.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.ContentWidth
        Me.sluExInsurance.Size = New System.Drawing.Size(335, 20)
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
        'chkInactive
        '
        Me.chkInactive.EnterMoveNextControl = True
        Me.chkInactive.Location = New System.Drawing.Point(896, 38)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Caption = "Inactive"
        Me.chkInactive.Size = New System.Drawing.Size(62, 20)
        Me.chkInactive.StyleController = Me.LayoutControlProvider
        Me.chkInactive.TabIndex = 26
        Me.chkInactive.TabStop = False
        '
        'flxIDExceptions
        '
        Me.flxIDExceptions.AllowUserToAddRows = False
        Me.flxIDExceptions.AllowUserToDeleteRows = False
        Me.flxIDExceptions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxIDExceptions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUID, Me.colInsuranceCompany, Me.colInsCategory, Me.colGroupStatus, Me.colNPI, Me.colUseSSN, Me.colSSN, Me.colTaxID, Me.colTaxonomy, Me.colQualifier1, Me.colID1, Me.colQualifier2, Me.colID2})
        Me.flxIDExceptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxIDExceptions.Location = New System.Drawing.Point(24, 450)
        Me.flxIDExceptions.MultiSelect = False
        Me.flxIDExceptions.Name = "flxIDExceptions"
        Me.flxIDExceptions.ReadOnly = True
        Me.flxIDExceptions.RowHeadersWidth = 20
        Me.flxIDExceptions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxIDExceptions.Size = New System.Drawing.Size(457, 273)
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
        'colGroupStatus
        '
        Me.colGroupStatus.HeaderText = "Group Status"
        Me.colGroupStatus.Name = "colGroupStatus"
        Me.colGroupStatus.ReadOnly = True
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
        Me.txtWorkEmail.Location = New System.Drawing.Point(784, 158)
        Me.txtWorkEmail.Name = "txtWorkEmail"
        Me.txtWorkEmail.Size = New System.Drawing.Size(174, 20)
        Me.txtWorkEmail.StyleController = Me.LayoutControlProvider
        Me.txtWorkEmail.TabIndex = 18
        '
        'txtHomeEmail
        '
        Me.txtHomeEmail.EnterMoveNextControl = True
        Me.txtHomeEmail.Location = New System.Drawing.Point(784, 134)
        Me.txtHomeEmail.Name = "txtHomeEmail"
        Me.txtHomeEmail.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegExpMaskManager))
        Me.txtHomeEmail.Properties.MaskSettings.Set("MaskManagerSignature", "isOptimistic=False")
        Me.txtHomeEmail.Properties.MaskSettings.Set("mask", "(\w|[.\-])+@(\w|[\-]+.)*(\w|[\-]){2,63}.[a-zA-Z]{2,4}")
        Me.txtHomeEmail.Size = New System.Drawing.Size(174, 20)
        Me.txtHomeEmail.StyleController = Me.LayoutControlProvider
        Me.txtHomeEmail.TabIndex = 17
        '
        'txtMobile
        '
        Me.txtMobile.EnterMoveNextControl = True
        Me.txtMobile.Location = New System.Drawing.Point(438, 158)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtMobile.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtMobile.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtMobile.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtMobile.Size = New System.Drawing.Size(240, 20)
        Me.txtMobile.StyleController = Me.LayoutControlProvider
        Me.txtMobile.TabIndex = 16
        '
        'txtFax
        '
        Me.txtFax.EnterMoveNextControl = True
        Me.txtFax.Location = New System.Drawing.Point(114, 158)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtFax.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtFax.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtFax.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtFax.Size = New System.Drawing.Size(218, 20)
        Me.txtFax.StyleController = Me.LayoutControlProvider
        Me.txtFax.TabIndex = 15
        '
        'txtExtension
        '
        Me.txtExtension.EnterMoveNextControl = True
        Me.txtExtension.Location = New System.Drawing.Point(438, 134)
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(240, 20)
        Me.txtExtension.StyleController = Me.LayoutControlProvider
        Me.txtExtension.TabIndex = 14
        '
        'txtPhone
        '
        Me.txtPhone.EnterMoveNextControl = True
        Me.txtPhone.Location = New System.Drawing.Point(114, 134)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtPhone.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtPhone.Properties.MaskSettings.Set("mask", "(000) 000-0000")
        Me.txtPhone.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtPhone.Size = New System.Drawing.Size(218, 20)
        Me.txtPhone.StyleController = Me.LayoutControlProvider
        Me.txtPhone.TabIndex = 13
        '
        'txtZip
        '
        Me.txtZip.EnterMoveNextControl = True
        Me.txtZip.Location = New System.Drawing.Point(114, 110)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Properties.AdvancedModeOptions.AutoCompleteMode = DevExpress.XtraEditors.TextEditAutoCompleteMode.SuggestAppend
        Me.txtZip.Properties.AdvancedModeOptions.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtZip.Properties.UseMaskAsDisplayFormat = True
        Me.txtZip.Size = New System.Drawing.Size(218, 20)
        Me.txtZip.StyleController = Me.LayoutControlProvider
        Me.txtZip.TabIndex = 12
        '
        'txtState
        '
        Me.txtState.EnterMoveNextControl = True
        Me.txtState.Location = New System.Drawing.Point(784, 110)
        Me.txtState.Name = "txtState"
        Me.txtState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtState.Properties.MaxLength = 2
        Me.txtState.Size = New System.Drawing.Size(174, 20)
        Me.txtState.StyleController = Me.LayoutControlProvider
        Me.txtState.TabIndex = 11
        '
        'txtCity
        '
        Me.txtCity.EnterMoveNextControl = True
        Me.txtCity.Location = New System.Drawing.Point(438, 110)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(240, 20)
        Me.txtCity.StyleController = Me.LayoutControlProvider
        Me.txtCity.TabIndex = 10
        '
        'txtAddress2
        '
        Me.txtAddress2.EnterMoveNextControl = True
        Me.txtAddress2.Location = New System.Drawing.Point(438, 86)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(520, 20)
        Me.txtAddress2.StyleController = Me.LayoutControlProvider
        Me.txtAddress2.TabIndex = 9
        '
        'txtAddress1
        '
        Me.txtAddress1.EnterMoveNextControl = True
        Me.txtAddress1.Location = New System.Drawing.Point(114, 86)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(218, 20)
        Me.txtAddress1.StyleController = Me.LayoutControlProvider
        Me.txtAddress1.TabIndex = 8
        '
        'txtMiddleName
        '
        Me.txtMiddleName.EnterMoveNextControl = True
        Me.txtMiddleName.Location = New System.Drawing.Point(784, 62)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(174, 20)
        Me.txtMiddleName.StyleController = Me.LayoutControlProvider
        Me.txtMiddleName.TabIndex = 7
        '
        'txtFirstName
        '
        Me.txtFirstName.EnterMoveNextControl = True
        Me.txtFirstName.Location = New System.Drawing.Point(438, 62)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(240, 20)
        Me.txtFirstName.StyleController = Me.LayoutControlProvider
        Me.txtFirstName.TabIndex = 6
        '
        'txtLastName
        '
        Me.txtLastName.EnterMoveNextControl = True
        Me.txtLastName.Location = New System.Drawing.Point(114, 62)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(218, 20)
        Me.txtLastName.StyleController = Me.LayoutControlProvider
        Me.txtLastName.TabIndex = 5
        '
        'txtFullName
        '
        Me.txtFullName.EnterMoveNextControl = True
        Me.txtFullName.Location = New System.Drawing.Point(114, 38)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(778, 20)
        Me.txtFullName.StyleController = Me.LayoutControlProvider
        Me.txtFullName.TabIndex = 4
        '
        'txtTaxonomy
        '
        Me.txtTaxonomy.EnterMoveNextControl = True
        Me.txtTaxonomy.Location = New System.Drawing.Point(587, 332)
        Me.txtTaxonomy.Name = "txtTaxonomy"
        Me.txtTaxonomy.Properties.MaxLength = 10
        Me.txtTaxonomy.Size = New System.Drawing.Size(359, 20)
        Me.txtTaxonomy.StyleController = Me.LayoutControlProvider
        Me.txtTaxonomy.TabIndex = 21
        '
        'txtNPI
        '
        Me.txtNPI.EnterMoveNextControl = True
        Me.txtNPI.Location = New System.Drawing.Point(126, 332)
        Me.txtNPI.Name = "txtNPI"
        Me.txtNPI.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtNPI.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtNPI.Properties.MaskSettings.Set("mask", "0000000000")
        Me.txtNPI.Properties.MaxLength = 10
        Me.txtNPI.Size = New System.Drawing.Size(355, 20)
        Me.txtNPI.StyleController = Me.LayoutControlProvider
        Me.txtNPI.TabIndex = 22
        '
        'txtID1
        '
        Me.txtID1.EnterMoveNextControl = True
        Me.txtID1.Location = New System.Drawing.Point(587, 356)
        Me.txtID1.Name = "txtID1"
        Me.txtID1.Size = New System.Drawing.Size(359, 20)
        Me.txtID1.StyleController = Me.LayoutControlProvider
        Me.txtID1.TabIndex = 23
        '
        'txtID2
        '
        Me.txtID2.EnterMoveNextControl = True
        Me.txtID2.Location = New System.Drawing.Point(587, 380)
        Me.txtID2.Name = "txtID2"
        Me.txtID2.Size = New System.Drawing.Size(359, 20)
        Me.txtID2.StyleController = Me.LayoutControlProvider
        Me.txtID2.TabIndex = 24
        '
        'cmdExCancel
        '
        Me.cmdExCancel.Location = New System.Drawing.Point(497, 674)
        Me.cmdExCancel.Name = "cmdExCancel"
        Me.cmdExCancel.Size = New System.Drawing.Size(238, 22)
        Me.cmdExCancel.StyleController = Me.LayoutControlProvider
        Me.cmdExCancel.TabIndex = 34
        Me.cmdExCancel.Text = "&Cancel"
        '
        'cmdExOK
        '
        Me.cmdExOK.Location = New System.Drawing.Point(739, 674)
        Me.cmdExOK.Name = "cmdExOK"
        Me.cmdExOK.Size = New System.Drawing.Size(195, 22)
        Me.cmdExOK.StyleController = Me.LayoutControlProvider
        Me.cmdExOK.TabIndex = 35
        Me.cmdExOK.Text = "&OK"
        '
        'txtSSN
        '
        Me.txtSSN.EnterMoveNextControl = True
        Me.txtSSN.Location = New System.Drawing.Point(126, 308)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Properties.DisplayFormat.FormatString = "d"
        Me.txtSSN.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtSSN.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtSSN.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtSSN.Properties.MaskSettings.Set("mask", "000-00-0000")
        Me.txtSSN.Properties.UseMaskAsDisplayFormat = True
        Me.txtSSN.Size = New System.Drawing.Size(355, 20)
        Me.txtSSN.StyleController = Me.LayoutControlProvider
        Me.txtSSN.TabIndex = 40
        '
        'txtTaxID
        '
        Me.txtTaxID.EnterMoveNextControl = True
        Me.txtTaxID.Location = New System.Drawing.Point(587, 308)
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.Size = New System.Drawing.Size(359, 20)
        Me.txtTaxID.StyleController = Me.LayoutControlProvider
        Me.txtTaxID.TabIndex = 41
        '
        'cboGroupStatus
        '
        Me.cboGroupStatus.EditValue = "Provider Bills as an Individual"
        Me.cboGroupStatus.EnterMoveNextControl = True
        Me.cboGroupStatus.Location = New System.Drawing.Point(126, 284)
        Me.cboGroupStatus.Name = "cboGroupStatus"
        Me.cboGroupStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGroupStatus.Properties.Items.AddRange(New Object() {"Provider Bills as an Individual", "Provider Bills as part of a Group"})
        Me.cboGroupStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboGroupStatus.Size = New System.Drawing.Size(355, 20)
        Me.cboGroupStatus.StyleController = Me.LayoutControlProvider
        Me.cboGroupStatus.TabIndex = 42
        '
        'cboExGroupStatus
        '
        Me.cboExGroupStatus.EditValue = "Provider Bills as an Individual"
        Me.cboExGroupStatus.EnterMoveNextControl = True
        Me.cboExGroupStatus.Location = New System.Drawing.Point(599, 530)
        Me.cboExGroupStatus.Name = "cboExGroupStatus"
        Me.cboExGroupStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboExGroupStatus.Properties.Items.AddRange(New Object() {"Provider Bills as an Individual", "Provider Bills as part of a Group"})
        Me.cboExGroupStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboExGroupStatus.Size = New System.Drawing.Size(335, 20)
        Me.cboExGroupStatus.StyleController = Me.LayoutControlProvider
        Me.cboExGroupStatus.TabIndex = 42
        '
        'txtExSSN
        '
        Me.txtExSSN.EnterMoveNextControl = True
        Me.txtExSSN.Location = New System.Drawing.Point(599, 578)
        Me.txtExSSN.Name = "txtExSSN"
        Me.txtExSSN.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.SimpleMaskManager))
        Me.txtExSSN.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtExSSN.Properties.MaskSettings.Set("mask", "000-00-0000")
        Me.txtExSSN.Properties.UseMaskAsDisplayFormat = True
        Me.txtExSSN.Size = New System.Drawing.Size(136, 20)
        Me.txtExSSN.StyleController = Me.LayoutControlProvider
        Me.txtExSSN.TabIndex = 40
        '
        'txtExTaxID
        '
        Me.txtExTaxID.EnterMoveNextControl = True
        Me.txtExTaxID.Location = New System.Drawing.Point(841, 578)
        Me.txtExTaxID.Name = "txtExTaxID"
        Me.txtExTaxID.Size = New System.Drawing.Size(93, 20)
        Me.txtExTaxID.StyleController = Me.LayoutControlProvider
        Me.txtExTaxID.TabIndex = 41
        '
        'cboExUseTaxID
        '
        Me.cboExUseTaxID.EditValue = "SSN"
        Me.cboExUseTaxID.EnterMoveNextControl = True
        Me.cboExUseTaxID.Location = New System.Drawing.Point(599, 554)
        Me.cboExUseTaxID.Name = "cboExUseTaxID"
        Me.cboExUseTaxID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboExUseTaxID.Properties.Items.AddRange(New Object() {"SSN", "Tax ID"})
        Me.cboExUseTaxID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboExUseTaxID.Size = New System.Drawing.Size(335, 20)
        Me.cboExUseTaxID.StyleController = Me.LayoutControlProvider
        Me.cboExUseTaxID.TabIndex = 43
        '
        'cboUseTaxID
        '
        Me.cboUseTaxID.EditValue = "SSN"
        Me.cboUseTaxID.EnterMoveNextControl = True
        Me.cboUseTaxID.Location = New System.Drawing.Point(587, 284)
        Me.cboUseTaxID.Name = "cboUseTaxID"
        Me.cboUseTaxID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboUseTaxID.Properties.Items.AddRange(New Object() {"SSN", "Tax ID"})
        Me.cboUseTaxID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboUseTaxID.Size = New System.Drawing.Size(177, 20)
        Me.cboUseTaxID.StyleController = Me.LayoutControlProvider
        Me.cboUseTaxID.TabIndex = 43
        '
        'ckSignatureOnFile
        '
        Me.ckSignatureOnFile.Location = New System.Drawing.Point(768, 284)
        Me.ckSignatureOnFile.Name = "ckSignatureOnFile"
        Me.ckSignatureOnFile.Properties.Caption = "Signature On File"
        Me.ckSignatureOnFile.Size = New System.Drawing.Size(178, 20)
        Me.ckSignatureOnFile.StyleController = Me.LayoutControlProvider
        Me.ckSignatureOnFile.TabIndex = 209
        '
        'lupQCODE
        '
        Me.lupQCODE.EnterMoveNextControl = True
        Me.lupQCODE.Location = New System.Drawing.Point(114, 12)
        Me.lupQCODE.MaximumSize = New System.Drawing.Size(0, 240)
        Me.lupQCODE.Name = "lupQCODE"
        Me.lupQCODE.Properties.AllowButtonNavigation = DevExpress.Utils.DefaultBoolean.[False]
        Me.lupQCODE.Properties.AllowMouseWheel = False
        Me.lupQCODE.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions1.Image = My.Resources.Resources.Previous16
        EditorButtonImageOptions2.Image = My.Resources.Resources.First16
        EditorButtonImageOptions4.Image = My.Resources.Resources.Next16
        EditorButtonImageOptions5.Image = My.Resources.Resources.Last16
        Me.lupQCODE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", "Previous", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", "First", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", "Lookup", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", "Next", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", "Last", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.lupQCODE.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lupQCODE.Properties.NullText = ""
        Me.lupQCODE.Properties.PopupFormMinSize = New System.Drawing.Size(400, 0)
        Me.lupQCODE.Properties.PopupWidth = 400
        Me.lupQCODE.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupQCODE.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQCODE.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupQCODE.Size = New System.Drawing.Size(234, 22)
        Me.lupQCODE.StyleController = Me.LayoutControlProvider
        Me.lupQCODE.TabIndex = 92
        '
        'cmdAdd
        '
        Me.cmdAdd.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.cmdAdd.Appearance.Options.UseBorderColor = True
        Me.cmdAdd.ImageOptions.Image = My.Resources.Resources.Add16
        Me.cmdAdd.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmdAdd.Location = New System.Drawing.Point(505, 12)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdAdd.Size = New System.Drawing.Size(80, 22)
        Me.cmdAdd.StyleController = Me.LayoutControlProvider
        Me.cmdAdd.TabIndex = 89
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.Text = "Add"
        '
        'cmdDelete
        '
        Me.cmdDelete.ImageOptions.Image = My.Resources.Resources.Delete16
        Me.cmdDelete.Location = New System.Drawing.Point(682, 12)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdDelete.Size = New System.Drawing.Size(83, 22)
        Me.cmdDelete.StyleController = Me.LayoutControlProvider
        Me.cmdDelete.TabIndex = 88
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "Delete"
        '
        'cmdSave
        '
        Me.cmdSave.Appearance.Options.UseTextOptions = True
        Me.cmdSave.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdSave.ImageOptions.Image = My.Resources.Resources.Save16
        Me.cmdSave.Location = New System.Drawing.Point(769, 12)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdSave.Size = New System.Drawing.Size(86, 22)
        Me.cmdSave.StyleController = Me.LayoutControlProvider
        Me.cmdSave.TabIndex = 90
        Me.cmdSave.TabStop = False
        Me.cmdSave.Text = "Save"
        '
        'cmdLayout
        '
        Me.cmdLayout.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.cmdLayout.DropDownControl = Me.PopupMenuLayout
        Me.cmdLayout.ImageOptions.Image = My.Resources.Resources.design2
        Me.cmdLayout.Location = New System.Drawing.Point(859, 12)
        Me.cmdLayout.Name = "cmdLayout"
        Me.cmdLayout.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BarManagerLayout.SetPopupContextMenu(Me.cmdLayout, Me.PopupMenuLayout)
        Me.cmdLayout.Size = New System.Drawing.Size(99, 22)
        Me.cmdLayout.StyleController = Me.LayoutControlProvider
        Me.cmdLayout.TabIndex = 91
        Me.cmdLayout.TabStop = False
        Me.cmdLayout.Text = "Layout"
        '
        'PopupMenuLayout
        '
        Me.PopupMenuLayout.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cmdCustomizeLayout), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdSaveLayout), New DevExpress.XtraBars.LinkPersistInfo(Me.cmdLoadLayout)})
        Me.PopupMenuLayout.Manager = Me.BarManagerLayout
        Me.PopupMenuLayout.Name = "PopupMenuLayout"
        '
        'cmdCustomizeLayout
        '
        Me.cmdCustomizeLayout.Caption = "Customize Layout"
        Me.cmdCustomizeLayout.Id = 0
        Me.cmdCustomizeLayout.Name = "cmdCustomizeLayout"
        '
        'cmdSaveLayout
        '
        Me.cmdSaveLayout.Caption = "Save Layout"
        Me.cmdSaveLayout.Id = 1
        Me.cmdSaveLayout.Name = "cmdSaveLayout"
        '
        'cmdLoadLayout
        '
        Me.cmdLoadLayout.Caption = "Load Layout"
        Me.cmdLoadLayout.Id = 2
        Me.cmdLoadLayout.Name = "cmdLoadLayout"
        '
        'BarManagerLayout
        '
        Me.BarManagerLayout.DockControls.Add(Me.barDockControlTop)
        Me.BarManagerLayout.DockControls.Add(Me.barDockControlBottom)
        Me.BarManagerLayout.DockControls.Add(Me.barDockControlLeft)
        Me.BarManagerLayout.DockControls.Add(Me.barDockControlRight)
        Me.BarManagerLayout.Form = Me
        Me.BarManagerLayout.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cmdCustomizeLayout, Me.cmdSaveLayout, Me.cmdLoadLayout})
        Me.BarManagerLayout.MaxItemId = 3
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManagerLayout
        Me.barDockControlTop.Size = New System.Drawing.Size(970, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 753)
        Me.barDockControlBottom.Manager = Me.BarManagerLayout
        Me.barDockControlBottom.Size = New System.Drawing.Size(970, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManagerLayout
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 753)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(970, 0)
        Me.barDockControlRight.Manager = Me.BarManagerLayout
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 753)
        '
        'cmdMagicFill
        '
        Me.cmdMagicFill.ImageOptions.Image = My.Resources.Resources.Magic16
        Me.cmdMagicFill.Location = New System.Drawing.Point(589, 12)
        Me.cmdMagicFill.Name = "cmdMagicFill"
        Me.cmdMagicFill.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdMagicFill.Size = New System.Drawing.Size(89, 22)
        Me.cmdMagicFill.StyleController = Me.LayoutControlProvider
        Me.cmdMagicFill.TabIndex = 212
        Me.cmdMagicFill.Text = "Magic Fill"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPhone, Me.lciExtension, Me.lciFax, Me.lcgIDExceptions, Me.lciHomeEmail, Me.lcgDefaultIDs, Me.lciMobile, Me.lciWorkEmail, Me.lciFullTitle, Me.lciInactive, Me.lciAddress1, Me.lciAddress2, Me.lciZip, Me.lciCity, Me.lciState, Me.lciLastName, Me.licFirstName, Me.licMiddleName, Me.lcgDefaultAssociations, Me.lciQCode, Me.lciAdd, Me.lciDelete, Me.lciSave, Me.LayoutControlItem4, Me.EmptySpaceItem1, Me.lciMagicFill})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(970, 747)
        Me.Root.TextVisible = False
        '
        'lciPhone
        '
        Me.lciPhone.Control = Me.txtPhone
        Me.lciPhone.Location = New System.Drawing.Point(0, 122)
        Me.lciPhone.Name = "lciPhone"
        Me.lciPhone.Size = New System.Drawing.Size(324, 24)
        Me.lciPhone.Text = "Phone"
        Me.lciPhone.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciExtension
        '
        Me.lciExtension.Control = Me.txtExtension
        Me.lciExtension.Location = New System.Drawing.Point(324, 122)
        Me.lciExtension.Name = "lciExtension"
        Me.lciExtension.Size = New System.Drawing.Size(346, 24)
        Me.lciExtension.Text = "Extension"
        Me.lciExtension.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciFax
        '
        Me.lciFax.Control = Me.txtFax
        Me.lciFax.Location = New System.Drawing.Point(0, 146)
        Me.lciFax.Name = "lciFax"
    End Sub

End Class
