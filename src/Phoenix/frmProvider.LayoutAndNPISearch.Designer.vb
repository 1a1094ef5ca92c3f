Partial Class frmProvider
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions6 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions7 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.lciFax.Size = New System.Drawing.Size(324, 24)
        Me.lciFax.Text = "Fax"
        Me.lciFax.TextSize = New System.Drawing.Size(98, 13)
        Me.lcgIDExceptions.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add ID", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Copy ID", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit ID", True, ButtonImageOptions6, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete ID", True, ButtonImageOptions7, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgIDExceptions.ExpandOnDoubleClick = True
        Me.lcgIDExceptions.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgIDExceptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciIDExceptions, Me.lcgExceptionDetails})
        Me.lcgIDExceptions.Location = New System.Drawing.Point(0, 404)
        Me.lcgIDExceptions.Name = "lcgIDExceptions"
        Me.lcgIDExceptions.Size = New System.Drawing.Size(950, 323)
        Me.lcgIDExceptions.Text = "ID Exceptions"
        Me.lciIDExceptions.Control = Me.flxIDExceptions
        Me.lciIDExceptions.Location = New System.Drawing.Point(0, 0)
        Me.lciIDExceptions.MinSize = New System.Drawing.Size(104, 200)
        Me.lciIDExceptions.Name = "lciIDExceptions"
        Me.lciIDExceptions.Size = New System.Drawing.Size(461, 277)
        Me.lciIDExceptions.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciIDExceptions.Text = "IDs"
        Me.lciIDExceptions.TextVisible = False
        Me.lcgExceptionDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciExceptionInsuranceCompany, Me.lciExceptionInsuranceCategory, Me.lciExceptionNPI, Me.lciExceptionTaxonomy, Me.lciExceptionID1, Me.lciExceptionID2, Me.lciExCancel, Me.lciExOK, Me.lciExQ1, Me.lciExQ2, Me.lciExGroupStatus, Me.lciExUseTaxID, Me.lciExSSN, Me.lciExTaxID})
        Me.lcgExceptionDetails.Location = New System.Drawing.Point(461, 0)
        Me.lcgExceptionDetails.Name = "lcgExceptionDetails"
        Me.lcgExceptionDetails.Size = New System.Drawing.Size(465, 277)
        Me.lcgExceptionDetails.Text = "Exception Details"
        Me.lcgExceptionDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        Me.lciExceptionInsuranceCompany.Control = Me.sluExInsurance
        Me.lciExceptionInsuranceCompany.Location = New System.Drawing.Point(0, 0)
        Me.lciExceptionInsuranceCompany.Name = "lciExceptionInsuranceCompany"
        Me.lciExceptionInsuranceCompany.Size = New System.Drawing.Size(441, 24)
        Me.lciExceptionInsuranceCompany.Text = "Insurance Company"
        Me.lciExceptionInsuranceCompany.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExceptionInsuranceCategory.Control = Me.sluExInsuranceCategory
        Me.lciExceptionInsuranceCategory.Location = New System.Drawing.Point(0, 24)
        Me.lciExceptionInsuranceCategory.Name = "lciExceptionInsuranceCategory"
        Me.lciExceptionInsuranceCategory.Size = New System.Drawing.Size(441, 24)
        Me.lciExceptionInsuranceCategory.Text = "Insurance Category"
        Me.lciExceptionInsuranceCategory.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExceptionNPI.Control = Me.txtEXNPI
        Me.lciExceptionNPI.Location = New System.Drawing.Point(0, 120)
        Me.lciExceptionNPI.Name = "lciExceptionNPI"
        Me.lciExceptionNPI.Size = New System.Drawing.Size(242, 24)
        Me.lciExceptionNPI.Text = "National Provider ID"
        Me.lciExceptionNPI.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExceptionTaxonomy.Control = Me.txtExTaxonomy
        Me.lciExceptionTaxonomy.Location = New System.Drawing.Point(242, 120)
        Me.lciExceptionTaxonomy.Name = "lciExceptionTaxonomy"
        Me.lciExceptionTaxonomy.Size = New System.Drawing.Size(199, 24)
        Me.lciExceptionTaxonomy.Text = "Taxonomy"
        Me.lciExceptionTaxonomy.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExceptionID1.Control = Me.txtExID1
        Me.lciExceptionID1.Location = New System.Drawing.Point(242, 144)
        Me.lciExceptionID1.Name = "lciExceptionID1"
        Me.lciExceptionID1.Size = New System.Drawing.Size(199, 24)
        Me.lciExceptionID1.Text = "ID 1"
        Me.lciExceptionID1.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExceptionID2.Control = Me.txtExID2
        Me.lciExceptionID2.Location = New System.Drawing.Point(242, 168)
        Me.lciExceptionID2.Name = "lciExceptionID2"
        Me.lciExceptionID2.Size = New System.Drawing.Size(199, 24)
        Me.lciExceptionID2.Text = "ID 2"
        Me.lciExceptionID2.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExCancel.Control = Me.cmdExCancel
        Me.lciExCancel.Location = New System.Drawing.Point(0, 192)
        Me.lciExCancel.Name = "lciExCancel"
        Me.lciExCancel.Size = New System.Drawing.Size(242, 41)
        Me.lciExCancel.TextVisible = False
        Me.lciExOK.Control = Me.cmdExOK
        Me.lciExOK.Location = New System.Drawing.Point(242, 192)
        Me.lciExOK.Name = "lciExOK"
        Me.lciExOK.Size = New System.Drawing.Size(199, 41)
        Me.lciExOK.TextVisible = False
        Me.lciExQ1.Control = Me.lupExQ1
        Me.lciExQ1.Location = New System.Drawing.Point(0, 144)
        Me.lciExQ1.Name = "lciExQ1"
        Me.lciExQ1.Size = New System.Drawing.Size(242, 24)
        Me.lciExQ1.Text = "Qualifier 1"
        Me.lciExQ1.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExQ2.Control = Me.lupExQ2
        Me.lciExQ2.Location = New System.Drawing.Point(0, 168)
        Me.lciExQ2.Name = "lciExQ2"
        Me.lciExQ2.Size = New System.Drawing.Size(242, 24)
        Me.lciExQ2.Text = "Qualifier 2"
        Me.lciExQ2.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExGroupStatus.Control = Me.cboExGroupStatus
        Me.lciExGroupStatus.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciExGroupStatus.CustomizationFormText = "Group Status"
        Me.lciExGroupStatus.Location = New System.Drawing.Point(0, 48)
        Me.lciExGroupStatus.Name = "lciExGroupStatus"
        Me.lciExGroupStatus.Size = New System.Drawing.Size(441, 24)
        Me.lciExGroupStatus.Text = "Group Status"
        Me.lciExGroupStatus.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExUseTaxID.Control = Me.cboExUseTaxID
        Me.lciExUseTaxID.Location = New System.Drawing.Point(0, 72)
        Me.lciExUseTaxID.Name = "lciExUseTaxID"
        Me.lciExUseTaxID.Size = New System.Drawing.Size(441, 24)
        Me.lciExUseTaxID.Text = "Use SSN or Tax ID"
        Me.lciExUseTaxID.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExSSN.Control = Me.txtExSSN
        Me.lciExSSN.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciExSSN.CustomizationFormText = "SSN"
        Me.lciExSSN.Location = New System.Drawing.Point(0, 96)
        Me.lciExSSN.Name = "lciExSSN"
        Me.lciExSSN.Size = New System.Drawing.Size(242, 24)
        Me.lciExSSN.Text = "SSN"
        Me.lciExSSN.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExTaxID.Control = Me.txtExTaxID
        Me.lciExTaxID.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciExTaxID.CustomizationFormText = "Tax ID"
        Me.lciExTaxID.Location = New System.Drawing.Point(242, 96)
        Me.lciExTaxID.Name = "lciExTaxID"
        Me.lciExTaxID.Size = New System.Drawing.Size(199, 24)
        Me.lciExTaxID.Text = "Tax ID"
        Me.lciExTaxID.TextSize = New System.Drawing.Size(98, 13)
        Me.lciHomeEmail.Control = Me.txtHomeEmail
        Me.lciHomeEmail.Location = New System.Drawing.Point(670, 122)
        Me.lciHomeEmail.Name = "lciHomeEmail"
        Me.lciHomeEmail.Size = New System.Drawing.Size(280, 24)
        Me.lciHomeEmail.Text = "Home Email"
        Me.lciHomeEmail.TextSize = New System.Drawing.Size(98, 13)
        Me.lcgDefaultIDs.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciNPI, Me.lciID2, Me.lciID1, Me.lciTaxonomy, Me.lciQ1, Me.lciQ2, Me.lciGroupStatus, Me.lciExUseTaxID1, Me.lciSSN, Me.lciTaxID, Me.lciSignatureOnFileCk})
        Me.lcgDefaultIDs.Location = New System.Drawing.Point(0, 240)
        Me.lcgDefaultIDs.Name = "lcgDefaultIDs"
        Me.lcgDefaultIDs.Size = New System.Drawing.Size(950, 164)
        Me.lcgDefaultIDs.Text = "Default IDs"
        Me.lciNPI.Control = Me.txtNPI
        Me.lciNPI.Location = New System.Drawing.Point(0, 48)
        Me.lciNPI.Name = "lciNPI"
        Me.lciNPI.Size = New System.Drawing.Size(461, 24)
        Me.lciNPI.Text = "NPI"
        Me.lciNPI.TextSize = New System.Drawing.Size(98, 13)
        Me.lciID2.Control = Me.txtID2
        Me.lciID2.Location = New System.Drawing.Point(461, 96)
        Me.lciID2.Name = "lciID2"
        Me.lciID2.Size = New System.Drawing.Size(465, 24)
        Me.lciID2.Text = "ID2"
        Me.lciID2.TextSize = New System.Drawing.Size(98, 13)
        Me.lciID1.Control = Me.txtID1
        Me.lciID1.Location = New System.Drawing.Point(461, 72)
        Me.lciID1.Name = "lciID1"
        Me.lciID1.Size = New System.Drawing.Size(465, 24)
        Me.lciID1.Text = "ID1"
        Me.lciID1.TextSize = New System.Drawing.Size(98, 13)
        Me.lciTaxonomy.Control = Me.txtTaxonomy
        Me.lciTaxonomy.Location = New System.Drawing.Point(461, 48)
        Me.lciTaxonomy.Name = "lciTaxonomy"
        Me.lciTaxonomy.Size = New System.Drawing.Size(465, 24)
        Me.lciTaxonomy.Text = "Taxonomy"
        Me.lciTaxonomy.TextSize = New System.Drawing.Size(98, 13)
        Me.lciQ1.Control = Me.lupQualifier1
        Me.lciQ1.Location = New System.Drawing.Point(0, 72)
        Me.lciQ1.Name = "lciQ1"
        Me.lciQ1.Size = New System.Drawing.Size(461, 24)
        Me.lciQ1.Text = "Qualifier 1"
        Me.lciQ1.TextSize = New System.Drawing.Size(98, 13)
        Me.lciQ2.Control = Me.lupQualifier2
        Me.lciQ2.Location = New System.Drawing.Point(0, 96)
        Me.lciQ2.Name = "lciQ2"
        Me.lciQ2.Size = New System.Drawing.Size(461, 24)
        Me.lciQ2.Text = "Qualifier 2"
        Me.lciQ2.TextSize = New System.Drawing.Size(98, 13)
        Me.lciGroupStatus.Control = Me.cboGroupStatus
        Me.lciGroupStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciGroupStatus.Name = "lciGroupStatus"
        Me.lciGroupStatus.Size = New System.Drawing.Size(461, 24)
        Me.lciGroupStatus.Text = "Group Status"
        Me.lciGroupStatus.TextSize = New System.Drawing.Size(98, 13)
        Me.lciExUseTaxID1.Control = Me.cboUseTaxID
        Me.lciExUseTaxID1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciExUseTaxID1.CustomizationFormText = "Use SSN or Tax ID"
        Me.lciExUseTaxID1.Location = New System.Drawing.Point(461, 0)
        Me.lciExUseTaxID1.Name = "lciExUseTaxID1"
        Me.lciExUseTaxID1.Size = New System.Drawing.Size(283, 24)
        Me.lciExUseTaxID1.Text = "Use SSN or Tax ID"
        Me.lciExUseTaxID1.TextSize = New System.Drawing.Size(98, 13)
        Me.lciSSN.Control = Me.txtSSN
        Me.lciSSN.Location = New System.Drawing.Point(0, 24)
        Me.lciSSN.Name = "lciSSN"
        Me.lciSSN.Size = New System.Drawing.Size(461, 24)
        Me.lciSSN.Text = "SSN"
        Me.lciSSN.TextSize = New System.Drawing.Size(98, 13)
        Me.lciTaxID.Control = Me.txtTaxID
        Me.lciTaxID.Location = New System.Drawing.Point(461, 24)
        Me.lciTaxID.Name = "lciTaxID"
        Me.lciTaxID.Size = New System.Drawing.Size(465, 24)
        Me.lciTaxID.Text = "Tax ID"
        Me.lciTaxID.TextSize = New System.Drawing.Size(98, 13)
        Me.lciSignatureOnFileCk.Control = Me.ckSignatureOnFile
        Me.lciSignatureOnFileCk.Location = New System.Drawing.Point(744, 0)
        Me.lciSignatureOnFileCk.Name = "lciSignatureOnFileCk"
        Me.lciSignatureOnFileCk.Size = New System.Drawing.Size(182, 24)
        Me.lciSignatureOnFileCk.TextVisible = False
        Me.lciMobile.Control = Me.txtMobile
        Me.lciMobile.Location = New System.Drawing.Point(324, 146)
        Me.lciMobile.Name = "lciMobile"
        Me.lciMobile.Size = New System.Drawing.Size(346, 24)
        Me.lciMobile.Text = "Mobile"
        Me.lciMobile.TextSize = New System.Drawing.Size(98, 13)
        Me.lciWorkEmail.Control = Me.txtWorkEmail
        Me.lciWorkEmail.Location = New System.Drawing.Point(670, 146)
        Me.lciWorkEmail.Name = "lciWorkEmail"
        Me.lciWorkEmail.Size = New System.Drawing.Size(280, 24)
        Me.lciWorkEmail.Text = "Work Email"
        Me.lciWorkEmail.TextSize = New System.Drawing.Size(98, 13)
        Me.lciFullTitle.Control = Me.txtFullName
        Me.lciFullTitle.Location = New System.Drawing.Point(0, 26)
        Me.lciFullTitle.Name = "lciFullTitle"
        Me.lciFullTitle.Size = New System.Drawing.Size(884, 24)
        Me.lciFullTitle.Text = "Full Title"
        Me.lciFullTitle.TextSize = New System.Drawing.Size(98, 13)
        Me.lciInactive.Control = Me.chkInactive
        Me.lciInactive.Location = New System.Drawing.Point(884, 26)
        Me.lciInactive.MaxSize = New System.Drawing.Size(66, 24)
        Me.lciInactive.MinSize = New System.Drawing.Size(66, 24)
        Me.lciInactive.Name = "lciInactive"
        Me.lciInactive.Size = New System.Drawing.Size(66, 24)
        Me.lciInactive.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciInactive.TextVisible = False
        Me.lciAddress1.Control = Me.txtAddress1
        Me.lciAddress1.Location = New System.Drawing.Point(0, 74)
        Me.lciAddress1.Name = "lciAddress1"
        Me.lciAddress1.Size = New System.Drawing.Size(324, 24)
        Me.lciAddress1.Text = "Address 1"
        Me.lciAddress1.TextSize = New System.Drawing.Size(98, 13)
        Me.lciAddress2.Control = Me.txtAddress2
        Me.lciAddress2.Location = New System.Drawing.Point(324, 74)
        Me.lciAddress2.Name = "lciAddress2"
        Me.lciAddress2.Size = New System.Drawing.Size(626, 24)
        Me.lciAddress2.Text = "Address 2"
        Me.lciAddress2.TextSize = New System.Drawing.Size(98, 13)
        Me.lciZip.Control = Me.txtZip
        Me.lciZip.Location = New System.Drawing.Point(0, 98)
        Me.lciZip.Name = "lciZip"
        Me.lciZip.Size = New System.Drawing.Size(324, 24)
        Me.lciZip.Text = "Zip"
        Me.lciZip.TextSize = New System.Drawing.Size(98, 13)
        Me.lciCity.Control = Me.txtCity
        Me.lciCity.Location = New System.Drawing.Point(324, 98)
        Me.lciCity.Name = "lciCity"
        Me.lciCity.Size = New System.Drawing.Size(346, 24)
        Me.lciCity.Text = "City"
        Me.lciCity.TextSize = New System.Drawing.Size(98, 13)
        Me.lciState.Control = Me.txtState
        Me.lciState.Location = New System.Drawing.Point(670, 98)
        Me.lciState.Name = "lciState"
        Me.lciState.Size = New System.Drawing.Size(280, 24)
        Me.lciState.Text = "State"
        Me.lciState.TextSize = New System.Drawing.Size(98, 13)
        Me.lciLastName.Control = Me.txtLastName
        Me.lciLastName.Location = New System.Drawing.Point(0, 50)
        Me.lciLastName.Name = "lciLastName"
        Me.lciLastName.Size = New System.Drawing.Size(324, 24)
        Me.lciLastName.Text = "Last Name"
        Me.lciLastName.TextSize = New System.Drawing.Size(98, 13)
        Me.licFirstName.Control = Me.txtFirstName
        Me.licFirstName.Location = New System.Drawing.Point(324, 50)
        Me.licFirstName.Name = "licFirstName"
        Me.licFirstName.Size = New System.Drawing.Size(346, 24)
        Me.licFirstName.Text = "First Name"
        Me.licFirstName.TextSize = New System.Drawing.Size(98, 13)
        Me.licMiddleName.Control = Me.txtMiddleName
        Me.licMiddleName.Location = New System.Drawing.Point(670, 50)
        Me.licMiddleName.Name = "licMiddleName"
        Me.licMiddleName.Size = New System.Drawing.Size(280, 24)
        Me.licMiddleName.Text = "Middle Name"
        Me.licMiddleName.TextSize = New System.Drawing.Size(98, 13)
        Me.lcgDefaultAssociations.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSupervisingProvider, Me.lciDefaultFacility, Me.lciDefaultLocation})
        Me.lcgDefaultAssociations.Location = New System.Drawing.Point(0, 170)
        Me.lcgDefaultAssociations.Name = "lcgDefaultAssociations"
        Me.lcgDefaultAssociations.Size = New System.Drawing.Size(950, 70)
        Me.lcgDefaultAssociations.Text = "Default Associations"
        Me.lciSupervisingProvider.Control = Me.sluSupervisingProvider
        Me.lciSupervisingProvider.Location = New System.Drawing.Point(0, 0)
        Me.lciSupervisingProvider.Name = "lciSupervisingProvider"
        Me.lciSupervisingProvider.Size = New System.Drawing.Size(308, 26)
        Me.lciSupervisingProvider.Text = "Supervising Provider"
        Me.lciSupervisingProvider.TextSize = New System.Drawing.Size(98, 13)
        Me.lciDefaultFacility.Control = Me.sluFacility
        Me.lciDefaultFacility.Location = New System.Drawing.Point(308, 0)
        Me.lciDefaultFacility.Name = "lciDefaultFacility"
        Me.lciDefaultFacility.Size = New System.Drawing.Size(301, 26)
        Me.lciDefaultFacility.Text = "Facility"
        Me.lciDefaultFacility.TextSize = New System.Drawing.Size(98, 13)
        Me.lciDefaultLocation.Control = Me.sluLocation
        Me.lciDefaultLocation.Location = New System.Drawing.Point(609, 0)
        Me.lciDefaultLocation.Name = "lciDefaultLocation"
        Me.lciDefaultLocation.Size = New System.Drawing.Size(317, 26)
        Me.lciDefaultLocation.Text = "Location"
        Me.lciDefaultLocation.TextSize = New System.Drawing.Size(98, 13)
        Me.lciQCode.Control = Me.lupQCODE
        Me.lciQCode.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciQCode.CustomizationFormText = "Quick Code"
        Me.lciQCode.Location = New System.Drawing.Point(0, 0)
        Me.lciQCode.Name = "lciQCode"
        Me.lciQCode.Size = New System.Drawing.Size(340, 26)
        Me.lciQCode.Text = "Quick Code"
        Me.lciQCode.TextSize = New System.Drawing.Size(98, 13)
        Me.lciAdd.Control = Me.cmdAdd
        Me.lciAdd.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAdd.CustomizationFormText = "lciAdd"
        Me.lciAdd.Location = New System.Drawing.Point(493, 0)
        Me.lciAdd.Name = "lciAdd"
        Me.lciAdd.Size = New System.Drawing.Size(84, 26)
        Me.lciAdd.TextVisible = False
        Me.lciDelete.Control = Me.cmdDelete
        Me.lciDelete.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDelete.CustomizationFormText = "lciDelete"
        Me.lciDelete.Location = New System.Drawing.Point(670, 0)
        Me.lciDelete.Name = "lciDelete"
        Me.lciDelete.Size = New System.Drawing.Size(87, 26)
        Me.lciDelete.TextVisible = False
        Me.lciSave.Control = Me.cmdSave
        Me.lciSave.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSave.CustomizationFormText = "lciSave"
        Me.lciSave.Location = New System.Drawing.Point(757, 0)
        Me.lciSave.Name = "lciSave"
        Me.lciSave.Size = New System.Drawing.Size(90, 26)
        Me.lciSave.TextVisible = False
        Me.LayoutControlItem4.Control = Me.cmdLayout
        Me.LayoutControlItem4.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem4.CustomizationFormText = "lciLayout"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(847, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(103, 26)
        Me.LayoutControlItem4.Text = "lciLayout"
        Me.LayoutControlItem4.TextVisible = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(340, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(153, 26)
        Me.lciMagicFill.Control = Me.cmdMagicFill
        Me.lciMagicFill.Location = New System.Drawing.Point(577, 0)
        Me.lciMagicFill.Name = "lciMagicFill"
        Me.lciMagicFill.Size = New System.Drawing.Size(93, 26)
        Me.lciMagicFill.TextVisible = False
        '
        'splitNPISearch
        '
        Me.splitNPISearch.Collapsed = True
        Me.splitNPISearch.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
        Me.splitNPISearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitNPISearch.Horizontal = False
        Me.splitNPISearch.Location = New System.Drawing.Point(0, 0)
        Me.splitNPISearch.Name = "splitNPISearch"
        Me.splitNPISearch.Panel1.Controls.Add(Me.LayoutControlNPISearch)
        Me.splitNPISearch.Panel1.Text = "Panel1"
        Me.splitNPISearch.Panel2.Controls.Add(Me.LayoutControlProvider)
        Me.splitNPISearch.Panel2.Text = "Panel2"
        Me.splitNPISearch.Size = New System.Drawing.Size(970, 753)
        Me.splitNPISearch.SplitterPosition = 400
        Me.splitNPISearch.TabIndex = 5
        '
        'LayoutControlNPISearch
        '
        Me.LayoutControlNPISearch.Controls.Add(Me.GridNPISearch)
        Me.LayoutControlNPISearch.Controls.Add(Me.cmdUseSelectedNPI)
        Me.LayoutControlNPISearch.Controls.Add(Me.cmdCancelNPI)
        Me.LayoutControlNPISearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlNPISearch.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlNPISearch.Name = "LayoutControlNPISearch"
        Me.LayoutControlNPISearch.Root = Me.LayoutControlGroup1
        Me.LayoutControlNPISearch.Size = New System.Drawing.Size(0, 0)
        Me.LayoutControlNPISearch.TabIndex = 0
        Me.LayoutControlNPISearch.Text = "LayoutControl1"
        '
        'GridNPISearch
        '
        Me.GridNPISearch.Location = New System.Drawing.Point(12, 12)
        Me.GridNPISearch.MainView = Me.viewNPISearch
        Me.GridNPISearch.Name = "GridNPISearch"
        Me.GridNPISearch.Size = New System.Drawing.Size(114, 20)
        Me.GridNPISearch.TabIndex = 4
        Me.GridNPISearch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewNPISearch})
        '
        'viewNPISearch
        '
        Me.viewNPISearch.GridControl = Me.GridNPISearch
        Me.viewNPISearch.Name = "viewNPISearch"
        Me.viewNPISearch.OptionsBehavior.ReadOnly = True
        Me.viewNPISearch.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewNPISearch.OptionsView.ShowGroupPanel = False
        '
        'cmdUseSelectedNPI
        '
        Me.cmdUseSelectedNPI.Location = New System.Drawing.Point(57, 36)
        Me.cmdUseSelectedNPI.Name = "cmdUseSelectedNPI"
        Me.cmdUseSelectedNPI.Size = New System.Drawing.Size(69, 22)
        Me.cmdUseSelectedNPI.StyleController = Me.LayoutControlNPISearch
        Me.cmdUseSelectedNPI.TabIndex = 5
        Me.cmdUseSelectedNPI.Text = "Use This NPI"
        '
        'cmdCancelNPI
        '
        Me.cmdCancelNPI.Location = New System.Drawing.Point(12, 36)
        Me.cmdCancelNPI.Name = "cmdCancelNPI"
        Me.cmdCancelNPI.Size = New System.Drawing.Size(41, 22)
        Me.cmdCancelNPI.StyleController = Me.LayoutControlNPISearch
        Me.cmdCancelNPI.TabIndex = 6
        Me.cmdCancelNPI.Text = "Cancel"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(138, 70)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.GridNPISearch
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(118, 24)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cmdCancelNPI
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(45, 26)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cmdUseSelectedNPI
        Me.LayoutControlItem2.Location = New System.Drawing.Point(45, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(73, 26)
        Me.LayoutControlItem2.TextVisible = False
        '
        'layoutControlTransactionCode
        '
        Me.layoutControlTransactionCode.Controls.Add(Me.splitFeeSchedule)
        Me.layoutControlTransactionCode.Controls.Add(Me.cpeApptBack)
        Me.layoutControlTransactionCode.Controls.Add(Me.lupWarningCode)
        Me.layoutControlTransactionCode.Controls.Add(Me.lupPOS)
        Me.layoutControlTransactionCode.Controls.Add(Me.txtDescription)
        Me.layoutControlTransactionCode.Controls.Add(Me.lupCodeCat1)
        Me.layoutControlTransactionCode.Controls.Add(Me.lupCodeCat2)
        Me.layoutControlTransactionCode.Controls.Add(Me.lupCodeCat3)
        Me.layoutControlTransactionCode.Controls.Add(Me.chkInactive1)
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
        Me.layoutControlTransactionCode.Controls.Add(Me.TextEdit11)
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
        Me.layoutControlTransactionCode.Controls.Add(Me.cmdDelete1)
        Me.layoutControlTransactionCode.Controls.Add(Me.cmdAdd1)
        Me.layoutControlTransactionCode.Controls.Add(Me.cmdSave1)
        Me.layoutControlTransactionCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutControlTransactionCode.Location = New System.Drawing.Point(0, 0)
        Me.layoutControlTransactionCode.Name = "layoutControlTransactionCode"
        Me.layoutControlTransactionCode.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1282, 649, 650, 400))
        Me.layoutControlTransactionCode.Root = Me.lcgInsurance
        Me.layoutControlTransactionCode.Size = New System.Drawing.Size(969, 966)
        Me.layoutControlTransactionCode.TabIndex = 2
        Me.layoutControlTransactionCode.Text = "LayoutControl1"
        '
        'splitFeeSchedule
        '
        Me.splitFeeSchedule.Location = New System.Drawing.Point(24, 692)
        Me.splitFeeSchedule.Name = "splitFeeSchedule"
        '
        'splitFeeSchedule.Panel1
        '
        Me.splitFeeSchedule.Panel1.Controls.Add(Me.flxFeeSchedules)
        '
        'splitFeeSchedule.Panel2
        '
        Me.splitFeeSchedule.Panel2.Controls.Add(Me.LayoutControlFeeScheduleDetails)
        Me.splitFeeSchedule.Size = New System.Drawing.Size(921, 250)
        Me.splitFeeSchedule.SplitterDistance = 538
        Me.splitFeeSchedule.TabIndex = 74
        '
        'flxFeeSchedules
        '
        Me.flxFeeSchedules.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxFeeSchedules.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
        Me.flxFeeSchedules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxFeeSchedules.Location = New System.Drawing.Point(0, 0)
        Me.flxFeeSchedules.Name = "flxFeeSchedules"
        Me.flxFeeSchedules.RowHeadersWidth = 20
        Me.flxFeeSchedules.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxFeeSchedules.Size = New System.Drawing.Size(538, 250)
        Me.flxFeeSchedules.TabIndex = 55
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "UID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "FSUID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Date UID"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Fee Schedule"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Date Range"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 150
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Revenue Code"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 120
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "CPT"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "M1"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "M2"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 50
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "M3"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 50
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "M4"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 50
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Expected"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Charge"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Co-Pay"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "POS"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'LayoutControlFeeScheduleDetails
        '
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
        Me.LayoutControlFeeScheduleDetails.Root = Me.Root1
        Me.LayoutControlFeeScheduleDetails.Size = New System.Drawing.Size(379, 250)
        Me.LayoutControlFeeScheduleDetails.TabIndex = 0
        Me.LayoutControlFeeScheduleDetails.Text = "LayoutControl1"
        '
        'lupFeeScheduleEffectiveDate
        '
        Me.lupFeeScheduleEffectiveDate.Location = New System.Drawing.Point(120, 36)
        Me.lupFeeScheduleEffectiveDate.Name = "lupFeeScheduleEffectiveDate"
        Me.lupFeeScheduleEffectiveDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupFeeScheduleEffectiveDate.Properties.NullText = ""
        Me.lupFeeScheduleEffectiveDate.Size = New System.Drawing.Size(247, 20)
        Me.lupFeeScheduleEffectiveDate.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.lupFeeScheduleEffectiveDate.TabIndex = 16
        '
        'lupFeeScheduleName
        '
        Me.lupFeeScheduleName.Location = New System.Drawing.Point(120, 12)
        Me.lupFeeScheduleName.Name = "lupFeeScheduleName"
        Me.lupFeeScheduleName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupFeeScheduleName.Properties.NullText = ""
        Me.lupFeeScheduleName.Size = New System.Drawing.Size(247, 20)
        Me.lupFeeScheduleName.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.lupFeeScheduleName.TabIndex = 15
        '
        'lupFeeSchedulePOS
        '
        Me.lupFeeSchedulePOS.Location = New System.Drawing.Point(120, 156)
        Me.lupFeeSchedulePOS.Name = "lupFeeSchedulePOS"
        Me.lupFeeSchedulePOS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupFeeSchedulePOS.Properties.NullText = ""
        Me.lupFeeSchedulePOS.Size = New System.Drawing.Size(77, 20)
        Me.lupFeeSchedulePOS.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.lupFeeSchedulePOS.TabIndex = 12
        '
        'txtFeeScheduleRevenueCode
        '
        Me.txtFeeScheduleRevenueCode.Location = New System.Drawing.Point(309, 60)
        Me.txtFeeScheduleRevenueCode.Name = "txtFeeScheduleRevenueCode"
        Me.txtFeeScheduleRevenueCode.Size = New System.Drawing.Size(58, 20)
        Me.txtFeeScheduleRevenueCode.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleRevenueCode.TabIndex = 4
        '
        'txtFeeScheduleCPT
        '
        Me.txtFeeScheduleCPT.Location = New System.Drawing.Point(120, 60)
        Me.txtFeeScheduleCPT.Name = "txtFeeScheduleCPT"
        Me.txtFeeScheduleCPT.Size = New System.Drawing.Size(77, 20)
        Me.txtFeeScheduleCPT.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleCPT.TabIndex = 5
        '
        'txtFeeScheduleM1
        '
        Me.txtFeeScheduleM1.Location = New System.Drawing.Point(120, 84)
        Me.txtFeeScheduleM1.Name = "txtFeeScheduleM1"
        Me.txtFeeScheduleM1.Size = New System.Drawing.Size(77, 20)
        Me.txtFeeScheduleM1.StyleController = Me.LayoutControlFeeScheduleDetails
        Me.txtFeeScheduleM1.TabIndex = 6

    End Sub

End Class
