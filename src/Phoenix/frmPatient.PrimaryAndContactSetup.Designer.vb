Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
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
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        CType(Me.dtpCasePrimaryExpiration.Properties.CalendarTimeProperties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.dtpCasePrimaryExpiration.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("mask", "d")
        CType(Me.dtpCasePrimaryExpiration.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpCasePrimaryExpiration.Size = New System.Drawing.Size(402, 22)
        Me.dtpCasePrimaryExpiration.StyleController = Me.LayoutControlPatients
        Me.dtpCasePrimaryExpiration.TabIndex = 27
        Me.txtCasePrimaryGroupName.EnterMoveNextControl = True
        Me.txtCasePrimaryGroupName.Location = New System.Drawing.Point(700, 678)
        Me.txtCasePrimaryGroupName.Name = "txtCasePrimaryGroupName"
        Me.txtCasePrimaryGroupName.Size = New System.Drawing.Size(402, 20)
        Me.txtCasePrimaryGroupName.StyleController = Me.LayoutControlPatients
        Me.txtCasePrimaryGroupName.TabIndex = 29
        Me.dtpCasePrimaryIssueDate.EditValue = Nothing
        Me.dtpCasePrimaryIssueDate.EnterMoveNextControl = True
        Me.dtpCasePrimaryIssueDate.Location = New System.Drawing.Point(193, 726)
        Me.dtpCasePrimaryIssueDate.Name = "dtpCasePrimaryIssueDate"
        EditorButtonImageOptions1.Image = My.Resources.Resources.calendar
        Me.dtpCasePrimaryIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.dtpCasePrimaryIssueDate.Properties.CalendarTimeProperties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.dtpCasePrimaryIssueDate.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("mask", "d")
        CType(Me.dtpCasePrimaryIssueDate.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpCasePrimaryIssueDate.Size = New System.Drawing.Size(346, 22)
        Me.dtpCasePrimaryIssueDate.StyleController = Me.LayoutControlPatients
        Me.dtpCasePrimaryIssueDate.TabIndex = 26
        Me.txtCasePrimaryGroupID.EnterMoveNextControl = True
        Me.txtCasePrimaryGroupID.Location = New System.Drawing.Point(193, 678)
        Me.txtCasePrimaryGroupID.Name = "txtCasePrimaryGroupID"
        Me.txtCasePrimaryGroupID.Size = New System.Drawing.Size(346, 20)
        Me.txtCasePrimaryGroupID.StyleController = Me.LayoutControlPatients
        Me.txtCasePrimaryGroupID.TabIndex = 28
        Me.txtCaseCoPay.EnterMoveNextControl = True
        Me.txtCaseCoPay.Location = New System.Drawing.Point(638, 522)
        Me.txtCaseCoPay.Name = "txtCaseCoPay"
        Me.txtCaseCoPay.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtCaseCoPay.Properties.MaskSettings.Set("mask", "f")
        Me.txtCaseCoPay.Properties.UseMaskAsDisplayFormat = True
        Me.txtCaseCoPay.Size = New System.Drawing.Size(170, 20)
        Me.txtCaseCoPay.StyleController = Me.LayoutControlPatients
        Me.txtCaseCoPay.TabIndex = 30
        Me.txtCaseCoPay.Tag = "PATIENT|COPAY"
        Me.txtHomePhone.EnterMoveNextControl = True
        Me.txtHomePhone.Location = New System.Drawing.Point(181, 192)
        Me.txtHomePhone.Name = "txtHomePhone"
        Me.txtHomePhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtHomePhone.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtHomePhone.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtHomePhone.Properties.UseMaskAsDisplayFormat = True
        Me.txtHomePhone.Size = New System.Drawing.Size(266, 20)
        Me.txtHomePhone.StyleController = Me.LayoutControlPatients
        Me.txtHomePhone.TabIndex = 31
        Me.txtHomePhone.Tag = "PATIENT|HOME_PHONE"
        Me.txtMobilePhone.EnterMoveNextControl = True
        Me.txtMobilePhone.Location = New System.Drawing.Point(608, 190)
        Me.txtMobilePhone.Name = "txtMobilePhone"
        Me.txtMobilePhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtMobilePhone.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtMobilePhone.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtMobilePhone.Properties.UseMaskAsDisplayFormat = True
        Me.txtMobilePhone.Size = New System.Drawing.Size(279, 20)
        Me.txtMobilePhone.StyleController = Me.LayoutControlPatients
        Me.txtMobilePhone.TabIndex = 32
        Me.txtWorkPhone.EnterMoveNextControl = True
        Me.txtWorkPhone.Location = New System.Drawing.Point(181, 216)
        Me.txtWorkPhone.Name = "txtWorkPhone"
        Me.txtWorkPhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtWorkPhone.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtWorkPhone.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtWorkPhone.Properties.UseMaskAsDisplayFormat = True
        Me.txtWorkPhone.Size = New System.Drawing.Size(151, 20)
        Me.txtWorkPhone.StyleController = Me.LayoutControlPatients
        Me.txtWorkPhone.TabIndex = 33
        Me.txtWorkPhone.Tag = "PATIENT|WORK_PHONE"
        Me.txtWorkExt.EnterMoveNextControl = True
        Me.txtWorkExt.Location = New System.Drawing.Point(388, 216)
        Me.txtWorkExt.Name = "txtWorkExt"
        Me.txtWorkExt.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtWorkExt.Properties.MaskSettings.Set("mask", "\d?\d?\d?\d?\d?")
        Me.txtWorkExt.Size = New System.Drawing.Size(59, 20)
        Me.txtWorkExt.StyleController = Me.LayoutControlPatients
        Me.txtWorkExt.TabIndex = 34
        Me.txtWorkExt.Tag = "PATIENT|WORK_EXT"
        Me.txtSSN.EnterMoveNextControl = True
        Me.txtSSN.Location = New System.Drawing.Point(608, 214)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtSSN.Properties.MaskSettings.Set("mask", "\d\d\d-\d\d-\d\d\d\d")
        Me.txtSSN.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtSSN.Size = New System.Drawing.Size(279, 20)
        Me.txtSSN.StyleController = Me.LayoutControlPatients
        Me.txtSSN.TabIndex = 35
        Me.cboEthnicity.EnterMoveNextControl = True
        Me.cboEthnicity.Location = New System.Drawing.Point(608, 264)
        Me.cboEthnicity.Name = "cboEthnicity"
        CType(Me.cboEthnicity.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.cboEthnicity.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEthnicity.Properties.Items.AddRange(New Object() {"Hispanic or Latino", "Not Hispanic or Latino", "Declined"})
        CType(Me.cboEthnicity.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboEthnicity.Size = New System.Drawing.Size(279, 20)
        Me.cboEthnicity.StyleController = Me.LayoutControlPatients
        Me.cboEthnicity.TabIndex = 37
        Me.cboMarital.EnterMoveNextControl = True
        Me.cboMarital.Location = New System.Drawing.Point(608, 166)
        Me.cboMarital.Name = "cboMarital"
        CType(Me.cboMarital.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.cboMarital.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboMarital.Properties.Items.AddRange(New Object() {"Divorced", "Legally Separated", "Married", "Single", "Widowed"})
        CType(Me.cboMarital.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboMarital.Size = New System.Drawing.Size(279, 20)
        Me.cboMarital.StyleController = Me.LayoutControlPatients
        Me.cboMarital.TabIndex = 38
        Me.txtCasePrimaryAuth.EnterMoveNextControl = True
        Me.txtCasePrimaryAuth.Location = New System.Drawing.Point(193, 752)
        Me.txtCasePrimaryAuth.Name = "txtCasePrimaryAuth"
        Me.txtCasePrimaryAuth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCasePrimaryAuth.Size = New System.Drawing.Size(346, 20)
        Me.txtCasePrimaryAuth.StyleController = Me.LayoutControlPatients
        Me.txtCasePrimaryAuth.TabIndex = 41
        Me.cboCasePrimarySubscriberRelationship.EnterMoveNextControl = True
        Me.cboCasePrimarySubscriberRelationship.Location = New System.Drawing.Point(193, 776)
        Me.cboCasePrimarySubscriberRelationship.Name = "cboCasePrimarySubscriberRelationship"
        CType(Me.cboCasePrimarySubscriberRelationship.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.cboCasePrimarySubscriberRelationship.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCasePrimarySubscriberRelationship.Properties.Items.AddRange(New Object() {"18 Self", "01 Spouse", "19 Child", "20 Employee", "21 Unknown", "39 Organ Donor", "40 Cadaver Donor", "53 Life Partner", "G8 Other Relationship"})
        CType(Me.cboCasePrimarySubscriberRelationship.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboCasePrimarySubscriberRelationship.Size = New System.Drawing.Size(346, 20)
        Me.cboCasePrimarySubscriberRelationship.StyleController = Me.LayoutControlPatients
        Me.cboCasePrimarySubscriberRelationship.TabIndex = 45
        Me.txtCasePrimaryClaimNumber.EnterMoveNextControl = True
        Me.txtCasePrimaryClaimNumber.Location = New System.Drawing.Point(193, 702)
        Me.txtCasePrimaryClaimNumber.Name = "txtCasePrimaryClaimNumber"
        Me.txtCasePrimaryClaimNumber.Size = New System.Drawing.Size(346, 20)
        Me.txtCasePrimaryClaimNumber.StyleController = Me.LayoutControlPatients
        Me.txtCasePrimaryClaimNumber.TabIndex = 42
        Me.chkCasePrimaryAutoBill.EnterMoveNextControl = True
        Me.chkCasePrimaryAutoBill.Location = New System.Drawing.Point(993, 630)
        Me.chkCasePrimaryAutoBill.Name = "chkCasePrimaryAutoBill"
        Me.chkCasePrimaryAutoBill.Properties.Caption = "Bill Automatically"
        Me.chkCasePrimaryAutoBill.Size = New System.Drawing.Size(109, 20)
        Me.chkCasePrimaryAutoBill.StyleController = Me.LayoutControlPatients
        Me.chkCasePrimaryAutoBill.TabIndex = 44
        Me.cboCasePrimaryAcceptAssignment.EnterMoveNextControl = True
        Me.cboCasePrimaryAcceptAssignment.Location = New System.Drawing.Point(700, 752)
        Me.cboCasePrimaryAcceptAssignment.Name = "cboCasePrimaryAcceptAssignment"
        CType(Me.cboCasePrimaryAcceptAssignment.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.cboCasePrimaryAcceptAssignment.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCasePrimaryAcceptAssignment.Properties.Items.AddRange(New Object() {"A - Assignment Accepted", "B - Clinical Lab Services Only", "C - Not Assigned"})
        Me.cboCasePrimaryAcceptAssignment.Size = New System.Drawing.Size(402, 20)
        Me.cboCasePrimaryAcceptAssignment.StyleController = Me.LayoutControlPatients
        Me.cboCasePrimaryAcceptAssignment.TabIndex = 43
        Me.dtpNewPatientDate.EditValue = Nothing
        Me.dtpNewPatientDate.EnterMoveNextControl = True
        Me.dtpNewPatientDate.Location = New System.Drawing.Point(181, 288)
        Me.dtpNewPatientDate.Name = "dtpNewPatientDate"
        EditorButtonImageOptions2.Image = My.Resources.Resources.calendar
        Me.dtpNewPatientDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.dtpNewPatientDate.Properties.CalendarTimeProperties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.dtpNewPatientDate.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.DateOnlyMaskManager))
        CType(Me.dtpNewPatientDate.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        CType(Me.dtpNewPatientDate.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).UseMaskAsDisplayFormat = True
        Me.dtpNewPatientDate.Size = New System.Drawing.Size(266, 22)
        Me.dtpNewPatientDate.StyleController = Me.LayoutControlPatients
        Me.dtpNewPatientDate.TabIndex = 47
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(181, 240)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtEmail.Size = New System.Drawing.Size(266, 20)
        Me.txtEmail.StyleController = Me.LayoutControlPatients
        Me.txtEmail.TabIndex = 48
        Me.dtpCasePCPDLS.EditValue = Nothing
        Me.dtpCasePCPDLS.EnterMoveNextControl = True
        Me.dtpCasePCPDLS.Location = New System.Drawing.Point(181, 425)
        Me.dtpCasePCPDLS.Name = "dtpCasePCPDLS"
        EditorButtonImageOptions3.Image = My.Resources.Resources.calendar
        Me.dtpCasePCPDLS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.dtpCasePCPDLS.Properties.CalendarTimeProperties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.dtpCasePCPDLS.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("mask", "d")
        Me.dtpCasePCPDLS.Size = New System.Drawing.Size(257, 22)
        Me.dtpCasePCPDLS.StyleController = Me.LayoutControlPatients
        Me.dtpCasePCPDLS.TabIndex = 58
        Me.dtpCasePCPReferralDate.EditValue = Nothing
        Me.dtpCasePCPReferralDate.EnterMoveNextControl = True
        Me.dtpCasePCPReferralDate.Location = New System.Drawing.Point(181, 451)
        Me.dtpCasePCPReferralDate.Name = "dtpCasePCPReferralDate"
        EditorButtonImageOptions4.Image = My.Resources.Resources.calendar
        Me.dtpCasePCPReferralDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.dtpCasePCPReferralDate.Properties.CalendarTimeProperties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.dtpCasePCPReferralDate.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("mask", "d")
        Me.dtpCasePCPReferralDate.Size = New System.Drawing.Size(257, 22)
        Me.dtpCasePCPReferralDate.StyleController = Me.LayoutControlPatients
        Me.dtpCasePCPReferralDate.TabIndex = 59
        Me.txtAlternatePhone2.EnterMoveNextControl = True
        Me.txtAlternatePhone2.Location = New System.Drawing.Point(181, 406)
        Me.txtAlternatePhone2.Name = "txtAlternatePhone2"
        Me.txtAlternatePhone2.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtAlternatePhone2.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtAlternatePhone2.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtAlternatePhone2.Properties.UseMaskAsDisplayFormat = True
        Me.txtAlternatePhone2.Size = New System.Drawing.Size(381, 20)
        Me.txtAlternatePhone2.StyleController = Me.LayoutControlPatients
        Me.txtAlternatePhone2.TabIndex = 74
        Me.txtAlternatePhone2.Tag = "PATIENT|OTHER_PHONE|2"
        Me.txtAlternatePhone1.EnterMoveNextControl = True
        Me.txtAlternatePhone1.Location = New System.Drawing.Point(181, 382)
        Me.txtAlternatePhone1.Name = "txtAlternatePhone1"
        Me.txtAlternatePhone1.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtAlternatePhone1.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtAlternatePhone1.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtAlternatePhone1.Properties.UseMaskAsDisplayFormat = True
        Me.txtAlternatePhone1.Size = New System.Drawing.Size(381, 20)
        Me.txtAlternatePhone1.StyleController = Me.LayoutControlPatients
        Me.txtAlternatePhone1.TabIndex = 72
        Me.txtFax.EnterMoveNextControl = True
        Me.txtFax.Location = New System.Drawing.Point(723, 382)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtFax.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtFax.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtFax.Properties.UseMaskAsDisplayFormat = True
        Me.txtFax.Size = New System.Drawing.Size(391, 20)
        Me.txtFax.StyleController = Me.LayoutControlPatients
        Me.txtFax.TabIndex = 73
        Me.txtEmergencyContactName.EnterMoveNextControl = True
        Me.txtEmergencyContactName.Location = New System.Drawing.Point(181, 430)
        Me.txtEmergencyContactName.Name = "txtEmergencyContactName"
        Me.txtEmergencyContactName.Size = New System.Drawing.Size(381, 20)
        Me.txtEmergencyContactName.StyleController = Me.LayoutControlPatients
        Me.txtEmergencyContactName.TabIndex = 77
        Me.txtEmergencyContactNote.EnterMoveNextControl = True
        Me.txtEmergencyContactNote.Location = New System.Drawing.Point(181, 454)
        Me.txtEmergencyContactNote.Name = "txtEmergencyContactNote"
        Me.txtEmergencyContactNote.Size = New System.Drawing.Size(933, 20)
        Me.txtEmergencyContactNote.StyleController = Me.LayoutControlPatients
        Me.txtEmergencyContactNote.TabIndex = 79
        Me.txtWorkEmail.EnterMoveNextControl = True
        Me.txtWorkEmail.Location = New System.Drawing.Point(723, 406)
        Me.txtWorkEmail.Name = "txtWorkEmail"
        Me.txtWorkEmail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtWorkEmail.Size = New System.Drawing.Size(391, 20)
        Me.txtWorkEmail.StyleController = Me.LayoutControlPatients
        Me.txtWorkEmail.TabIndex = 76
        Me.txtEmergencyContactPhone.EnterMoveNextControl = True
        Me.txtEmergencyContactPhone.Location = New System.Drawing.Point(723, 430)
        Me.txtEmergencyContactPhone.Name = "txtEmergencyContactPhone"
        Me.txtEmergencyContactPhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtEmergencyContactPhone.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtEmergencyContactPhone.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtEmergencyContactPhone.Properties.UseMaskAsDisplayFormat = True
        Me.txtEmergencyContactPhone.Size = New System.Drawing.Size(391, 20)
        Me.txtEmergencyContactPhone.StyleController = Me.LayoutControlPatients
        Me.txtEmergencyContactPhone.TabIndex = 78
        Me.cboCaseStudentStatus.EnterMoveNextControl = True
        Me.cboCaseStudentStatus.Location = New System.Drawing.Point(672, 2153)
        Me.cboCaseStudentStatus.Name = "cboCaseStudentStatus"
        CType(Me.cboCaseStudentStatus.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.cboCaseStudentStatus.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseStudentStatus.Properties.Items.AddRange(New Object() {"Full Time", "Part Time"})
        CType(Me.cboCaseStudentStatus.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboCaseStudentStatus.Size = New System.Drawing.Size(430, 20)
        Me.cboCaseStudentStatus.StyleController = Me.LayoutControlPatients
        Me.cboCaseStudentStatus.TabIndex = 101
        Me.txtCaseBillingCategoryCode.EnterMoveNextControl = True
        Me.txtCaseBillingCategoryCode.Location = New System.Drawing.Point(193, 2275)
        Me.txtCaseBillingCategoryCode.Name = "txtCaseBillingCategoryCode"
        CType(Me.txtCaseBillingCategoryCode.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        Me.txtCaseBillingCategoryCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.txtCaseBillingCategoryCode.Size = New System.Drawing.Size(318, 20)
        Me.txtCaseBillingCategoryCode.StyleController = Me.LayoutControlPatients
        Me.txtCaseBillingCategoryCode.TabIndex = 57
        Me.cboCaseEmploymentStatus.EnterMoveNextControl = True
        Me.cboCaseEmploymentStatus.Location = New System.Drawing.Point(193, 2153)
        Me.cboCaseEmploymentStatus.Name = "cboCaseEmploymentStatus"
        CType(Me.cboCaseEmploymentStatus.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.cboCaseEmploymentStatus.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseEmploymentStatus.Properties.Items.AddRange(New Object() {"Full Time", "Part Time", "Retired", "Not Employed"})
        CType(Me.cboCaseEmploymentStatus.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboCaseEmploymentStatus.Size = New System.Drawing.Size(318, 20)
        Me.cboCaseEmploymentStatus.StyleController = Me.LayoutControlPatients
        Me.cboCaseEmploymentStatus.TabIndex = 100
        Me.dtpDateOfDeath.EditValue = Nothing
        Me.dtpDateOfDeath.EnterMoveNextControl = True
        Me.dtpDateOfDeath.Location = New System.Drawing.Point(672, 2301)
        Me.dtpDateOfDeath.Name = "dtpDateOfDeath"
        EditorButtonImageOptions5.Image = My.Resources.Resources.calendar
        Me.dtpDateOfDeath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.dtpDateOfDeath.Properties.CalendarTimeProperties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.dtpDateOfDeath.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("mask", "d")
        Me.dtpDateOfDeath.Size = New System.Drawing.Size(430, 22)
        Me.dtpDateOfDeath.StyleController = Me.LayoutControlPatients
        Me.dtpDateOfDeath.TabIndex = 97
        Me.dtpLastVisit.EditValue = Nothing
        Me.dtpLastVisit.EnterMoveNextControl = True
        Me.dtpLastVisit.Location = New System.Drawing.Point(608, 288)
        Me.dtpLastVisit.Name = "dtpLastVisit"
        EditorButtonImageOptions6.Image = My.Resources.Resources.calendar
        Me.dtpLastVisit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.dtpLastVisit.Properties.CalendarTimeProperties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.dtpLastVisit.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.DateOnlyMaskManager))
        CType(Me.dtpLastVisit.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        CType(Me.dtpLastVisit.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).UseMaskAsDisplayFormat = True
        Me.dtpLastVisit.Size = New System.Drawing.Size(279, 22)
        Me.dtpLastVisit.StyleController = Me.LayoutControlPatients
        Me.dtpLastVisit.TabIndex = 103
        Me.cboCaseReturnToWorkType.EnterMoveNextControl = True
        Me.cboCaseReturnToWorkType.Location = New System.Drawing.Point(193, 2225)
        Me.cboCaseReturnToWorkType.Name = "cboCaseReturnToWorkType"
        CType(Me.cboCaseReturnToWorkType.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.cboCaseReturnToWorkType.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseReturnToWorkType.Properties.Items.AddRange(New Object() {"Conditional", "Limited", "No Return"})
        CType(Me.cboCaseReturnToWorkType.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboCaseReturnToWorkType.Size = New System.Drawing.Size(318, 20)
        Me.cboCaseReturnToWorkType.StyleController = Me.LayoutControlPatients
        Me.cboCaseReturnToWorkType.TabIndex = 121
        Me.udCaseMonthsTreated.EditValue = New Decimal(0)
        Me.udCaseMonthsTreated.EnterMoveNextControl = True
        Me.udCaseMonthsTreated.Location = New System.Drawing.Point(672, 2201)
        Me.udCaseMonthsTreated.Name = "udCaseMonthsTreated"
        CType(Me.udCaseMonthsTreated.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.udCaseMonthsTreated.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udCaseMonthsTreated.Size = New System.Drawing.Size(430, 20)
        Me.udCaseMonthsTreated.StyleController = Me.LayoutControlPatients
        Me.udCaseMonthsTreated.TabIndex = 117
        Me.txtCaseBirthWeight.EnterMoveNextControl = True
        Me.txtCaseBirthWeight.Location = New System.Drawing.Point(193, 2249)
        Me.txtCaseBirthWeight.Name = "txtCaseBirthWeight"
        Me.txtCaseBirthWeight.Size = New System.Drawing.Size(318, 20)
        Me.txtCaseBirthWeight.StyleController = Me.LayoutControlPatients
        Me.txtCaseBirthWeight.TabIndex = 135
        Me.cboCaseBirthWeightUnits.EnterMoveNextControl = True
        Me.cboCaseBirthWeightUnits.Location = New System.Drawing.Point(672, 2249)
        Me.cboCaseBirthWeightUnits.Name = "cboCaseBirthWeightUnits"
        CType(Me.cboCaseBirthWeightUnits.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.cboCaseBirthWeightUnits.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseBirthWeightUnits.Properties.Items.AddRange(New Object() {"Grams", "Pounds"})
        CType(Me.cboCaseBirthWeightUnits.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboCaseBirthWeightUnits.Size = New System.Drawing.Size(148, 20)
        Me.cboCaseBirthWeightUnits.StyleController = Me.LayoutControlPatients
        Me.cboCaseBirthWeightUnits.TabIndex = 136
        Me.chkCaseFamilyPlanning.EnterMoveNextControl = True
        Me.chkCaseFamilyPlanning.Location = New System.Drawing.Point(515, 2129)
        Me.chkCaseFamilyPlanning.Name = "chkCaseFamilyPlanning"
        Me.chkCaseFamilyPlanning.Properties.Caption = "Family Planning"
        Me.chkCaseFamilyPlanning.Size = New System.Drawing.Size(587, 20)
        Me.chkCaseFamilyPlanning.StyleController = Me.LayoutControlPatients
        Me.chkCaseFamilyPlanning.TabIndex = 131
        Me.cboCaseAccidentType.EnterMoveNextControl = True
        Me.cboCaseAccidentType.Location = New System.Drawing.Point(193, 2177)
        Me.cboCaseAccidentType.Name = "cboCaseAccidentType"
        CType(Me.cboCaseAccidentType.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.cboCaseAccidentType.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseAccidentType.Properties.Items.AddRange(New Object() {"Auto", "Other"})
        CType(Me.cboCaseAccidentType.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboCaseAccidentType.Size = New System.Drawing.Size(318, 20)
        Me.cboCaseAccidentType.StyleController = Me.LayoutControlPatients
        Me.cboCaseAccidentType.TabIndex = 124
        Me.txtCaseAccidentState.EnterMoveNextControl = True
        Me.txtCaseAccidentState.Location = New System.Drawing.Point(672, 2177)
        Me.txtCaseAccidentState.Name = "txtCaseAccidentState"
        Me.txtCaseAccidentState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCaseAccidentState.Properties.MaxLength = 2
        Me.txtCaseAccidentState.Size = New System.Drawing.Size(430, 20)
        Me.txtCaseAccidentState.StyleController = Me.LayoutControlPatients
        Me.txtCaseAccidentState.TabIndex = 126
        Me.dtpCaseLastVisit.EditValue = Nothing
        Me.dtpCaseLastVisit.EnterMoveNextControl = True
        Me.dtpCaseLastVisit.Location = New System.Drawing.Point(672, 2275)
        Me.dtpCaseLastVisit.Name = "dtpCaseLastVisit"
        EditorButtonImageOptions7.Image = My.Resources.Resources.calendar
        Me.dtpCaseLastVisit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(Me.dtpCaseLastVisit.Properties.CalendarTimeProperties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        CType(Me.dtpCaseLastVisit.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaskSettings.Set("mask", "d")
        Me.dtpCaseLastVisit.Size = New System.Drawing.Size(430, 22)
        Me.dtpCaseLastVisit.StyleController = Me.LayoutControlPatients
        Me.dtpCaseLastVisit.TabIndex = 116
        Me.cboCaseSpecialProgramCode.EnterMoveNextControl = True
        Me.cboCaseSpecialProgramCode.Location = New System.Drawing.Point(193, 2201)
        Me.cboCaseSpecialProgramCode.Name = "cboCaseSpecialProgramCode"
        CType(Me.cboCaseSpecialProgramCode.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowMouseWheel = False
        CType(Me.cboCaseSpecialProgramCode.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseSpecialProgramCode.Properties.Items.AddRange(New Object() {"02 Physically Handicapped Children’s Program", "03 Special Federal Funding", "05 Disability", "09 Second Opinion or Surgery"})
        CType(Me.cboCaseSpecialProgramCode.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboCaseSpecialProgramCode.Size = New System.Drawing.Size(318, 20)
        Me.cboCaseSpecialProgramCode.StyleController = Me.LayoutControlPatients
        Me.cboCaseSpecialProgramCode.TabIndex = 134
        Me.picPatientImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPatientImage.Location = New System.Drawing.Point(891, 46)
        Me.picPatientImage.Name = "picPatientImage"
        Me.picPatientImage.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.picPatientImage.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.picPatientImage.Size = New System.Drawing.Size(223, 190)
        Me.picPatientImage.StyleController = Me.LayoutControlPatients
        Me.picPatientImage.TabIndex = 151
        Me.txtCaseChiefComplaint.EnterMoveNextControl = True
        Me.txtCaseChiefComplaint.Location = New System.Drawing.Point(193, 1849)
        Me.txtCaseChiefComplaint.Name = "txtCaseChiefComplaint"
        Me.txtCaseChiefComplaint.Size = New System.Drawing.Size(371, 20)
        Me.txtCaseChiefComplaint.StyleController = Me.LayoutControlPatients
        Me.txtCaseChiefComplaint.TabIndex = 158
        Me.txtCaseCause.EnterMoveNextControl = True
        Me.txtCaseCause.Location = New System.Drawing.Point(725, 1849)
        Me.txtCaseCause.Name = "txtCaseCause"
    End Sub

End Class
