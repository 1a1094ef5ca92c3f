Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatient))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions6 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions7 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions8 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions9 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.lciCaseReleaseOfInformationAuthorized.Control = Me.cboCaseReleaseOfInformationAuthorized
        Me.lciCaseReleaseOfInformationAuthorized.Location = New System.Drawing.Point(479, 0)
        Me.lciCaseReleaseOfInformationAuthorized.Name = "lciCaseReleaseOfInformationAuthorized"
        Me.lciCaseReleaseOfInformationAuthorized.Size = New System.Drawing.Size(591, 24)
        Me.lciCaseReleaseOfInformationAuthorized.Text = "Release Of Information"
        Me.lciCaseReleaseOfInformationAuthorized.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciEPSDT
        '
        Me.lciEPSDT.Control = Me.cboEPSDT
        Me.lciEPSDT.Location = New System.Drawing.Point(0, 24)
        Me.lciEPSDT.Name = "lciEPSDT"
        Me.lciEPSDT.Size = New System.Drawing.Size(479, 24)
        Me.lciEPSDT.Text = "EPSDT Referral"
        Me.lciEPSDT.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciEmploymentStatus
        '
        Me.lciEmploymentStatus.Control = Me.cboCaseEmploymentStatus
        Me.lciEmploymentStatus.Location = New System.Drawing.Point(0, 48)
        Me.lciEmploymentStatus.Name = "lciEmploymentStatus"
        Me.lciEmploymentStatus.Size = New System.Drawing.Size(479, 24)
        Me.lciEmploymentStatus.Text = "Employment Status"
        Me.lciEmploymentStatus.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCaseSurgeryDate
        '
        Me.lciCaseSurgeryDate.Control = Me.dtpCaseSurgeryDate
        Me.lciCaseSurgeryDate.Location = New System.Drawing.Point(788, 144)
        Me.lciCaseSurgeryDate.Name = "lciCaseSurgeryDate"
        Me.lciCaseSurgeryDate.Size = New System.Drawing.Size(282, 26)
        Me.lciCaseSurgeryDate.Text = "Surgery Date"
        Me.lciCaseSurgeryDate.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciCaseSurgeryDate.TextSize = New System.Drawing.Size(64, 13)
        Me.lciCaseSurgeryDate.TextToControlDistance = 5
        '
        'lciCaseConditionCodes
        '
        Me.lciCaseConditionCodes.Control = Me.tknCaseSpinalConditionCodes
        Me.lciCaseConditionCodes.Location = New System.Drawing.Point(0, 196)
        Me.lciCaseConditionCodes.Name = "lciCaseConditionCodes"
        Me.lciCaseConditionCodes.Size = New System.Drawing.Size(479, 26)
        Me.lciCaseConditionCodes.Text = "Spinal Condition Codes"
        Me.lciCaseConditionCodes.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciDateofDeath
        '
        Me.lciDateofDeath.Control = Me.dtpDateOfDeath
        Me.lciDateofDeath.Location = New System.Drawing.Point(479, 196)
        Me.lciDateofDeath.Name = "lciDateofDeath"
        Me.lciDateofDeath.Size = New System.Drawing.Size(591, 26)
        Me.lciDateofDeath.Text = "Date of Death"
        Me.lciDateofDeath.TextSize = New System.Drawing.Size(153, 13)
        '
        'lcgDemographics
        '
        Me.lcgDemographics.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Expand All", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Collapse All", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgDemographics.ExpandOnDoubleClick = True
        Me.lcgDemographics.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgDemographics.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciLastName, Me.lciMiddleInitial, Me.lciFirstName, Me.lciNichName, Me.lciAddress, Me.lciCity, Me.lciAddress2, Me.lciState, Me.lciGender, Me.lciHomePhone, Me.lciWorkPhone, Me.lciMobilePhone, Me.lciNewPatientDate, Me.lciPatientImage, Me.lciLoadPicture, Me.lciRaceToken, Me.lciLanguage, Me.lciEmail, Me.lciZip, Me.lciDOB, Me.lciMaritalStatus, Me.lciEthnicity, Me.lciLastVisitDate, Me.lciCmdClearPicture, Me.lciPatCat1, Me.lciPatCat2, Me.lciInactive, Me.lciSalutation, Me.lciIdentityGender, Me.lciSSN, Me.lciWorkExt})
        Me.lcgDemographics.Location = New System.Drawing.Point(0, 0)
        Me.lcgDemographics.Name = "lcgDemographics"
        Me.lcgDemographics.Size = New System.Drawing.Size(1118, 338)
        Me.lcgDemographics.Text = "Patient Demographics"
        '
        'lciLastName
        '
        Me.lciLastName.Control = Me.txtLastName
        Me.lciLastName.Location = New System.Drawing.Point(0, 0)
        Me.lciLastName.Name = "lciLastName"
        Me.lciLastName.Size = New System.Drawing.Size(427, 24)
        Me.lciLastName.Text = "Last Name"
        Me.lciLastName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciMiddleInitial
        '
        Me.lciMiddleInitial.Control = Me.txtMiddleInitial
        Me.lciMiddleInitial.Location = New System.Drawing.Point(0, 24)
        Me.lciMiddleInitial.Name = "lciMiddleInitial"
        Me.lciMiddleInitial.Size = New System.Drawing.Size(427, 24)
        Me.lciMiddleInitial.Text = "Middle Initial"
        Me.lciMiddleInitial.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciFirstName
        '
        Me.lciFirstName.Control = Me.txtFirstName
        Me.lciFirstName.Location = New System.Drawing.Point(427, 0)
        Me.lciFirstName.Name = "lciFirstName"
        Me.lciFirstName.Size = New System.Drawing.Size(440, 24)
        Me.lciFirstName.Text = "First Name"
        Me.lciFirstName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciNichName
        '
        Me.lciNichName.Control = Me.txtNickname
        Me.lciNichName.Location = New System.Drawing.Point(427, 24)
        Me.lciNichName.Name = "lciNichName"
        Me.lciNichName.Size = New System.Drawing.Size(229, 24)
        Me.lciNichName.Text = "Nickname"
        Me.lciNichName.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciAddress
        '
        Me.lciAddress.Control = Me.txtAddress1
        Me.lciAddress.Location = New System.Drawing.Point(0, 48)
        Me.lciAddress.Name = "lciAddress"
        Me.lciAddress.Size = New System.Drawing.Size(427, 24)
        Me.lciAddress.Text = "Address"
        Me.lciAddress.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCity
        '
        Me.lciCity.Control = Me.txtCity
        Me.lciCity.Location = New System.Drawing.Point(427, 72)
        Me.lciCity.MaxSize = New System.Drawing.Size(0, 24)
        Me.lciCity.MinSize = New System.Drawing.Size(100, 24)
        Me.lciCity.Name = "lciCity"
        Me.lciCity.Size = New System.Drawing.Size(332, 24)
        Me.lciCity.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciCity.Text = "City"
        Me.lciCity.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciAddress2
        '
        Me.lciAddress2.Control = Me.txtAddress2
        Me.lciAddress2.Location = New System.Drawing.Point(427, 48)
        Me.lciAddress2.Name = "lciAddress2"
        Me.lciAddress2.Size = New System.Drawing.Size(440, 24)
        Me.lciAddress2.Text = "Address 2"
        Me.lciAddress2.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciState
        '
        Me.lciState.Control = Me.txtState
        Me.lciState.Location = New System.Drawing.Point(759, 72)
        Me.lciState.Name = "lciState"
        Me.lciState.Size = New System.Drawing.Size(108, 24)
        Me.lciState.Text = "State"
        Me.lciState.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciState.TextSize = New System.Drawing.Size(50, 20)
        Me.lciState.TextToControlDistance = 4
        '
        'lciGender
        '
        Me.lciGender.Control = Me.cboGender
        Me.lciGender.Location = New System.Drawing.Point(0, 96)
        Me.lciGender.Name = "lciGender"
        Me.lciGender.Size = New System.Drawing.Size(427, 24)
        Me.lciGender.Text = "Gender"
        Me.lciGender.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciHomePhone
        '
        Me.lciHomePhone.Control = Me.txtHomePhone
        Me.lciHomePhone.Location = New System.Drawing.Point(0, 146)
        Me.lciHomePhone.Name = "lciHomePhone"
        Me.lciHomePhone.Size = New System.Drawing.Size(427, 24)
        Me.lciHomePhone.Text = "Home Phone"
        Me.lciHomePhone.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciWorkPhone
        '
        Me.lciWorkPhone.Control = Me.txtWorkPhone
        Me.lciWorkPhone.Location = New System.Drawing.Point(0, 170)
        Me.lciWorkPhone.Name = "lciWorkPhone"
        Me.lciWorkPhone.Size = New System.Drawing.Size(312, 24)
        Me.lciWorkPhone.Text = "Work Phone"
        Me.lciWorkPhone.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciMobilePhone
        '
        Me.lciMobilePhone.Control = Me.txtMobilePhone
        Me.lciMobilePhone.Location = New System.Drawing.Point(427, 144)
        Me.lciMobilePhone.Name = "lciMobilePhone"
        Me.lciMobilePhone.Size = New System.Drawing.Size(440, 24)
        Me.lciMobilePhone.Text = "Mobile Phone"
        Me.lciMobilePhone.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciNewPatientDate
        '
        Me.lciNewPatientDate.Control = Me.dtpNewPatientDate
        Me.lciNewPatientDate.Location = New System.Drawing.Point(0, 242)
        Me.lciNewPatientDate.Name = "lciNewPatientDate"
        Me.lciNewPatientDate.Size = New System.Drawing.Size(427, 26)
        Me.lciNewPatientDate.Text = "New Patient Date"
        Me.lciNewPatientDate.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciPatientImage
        '
        Me.lciPatientImage.Control = Me.picPatientImage
        Me.lciPatientImage.ControlAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.lciPatientImage.Location = New System.Drawing.Point(867, 0)
        Me.lciPatientImage.Name = "lciPatientImage"
        Me.lciPatientImage.Size = New System.Drawing.Size(227, 194)
        Me.lciPatientImage.Text = "Patient Picture"
        Me.lciPatientImage.TextLocation = DevExpress.Utils.Locations.Bottom
        Me.lciPatientImage.TextVisible = False
        '
        'lciLoadPicture
        '
        Me.lciLoadPicture.Control = Me.cmdLoadPicture
        Me.lciLoadPicture.Location = New System.Drawing.Point(867, 194)
        Me.lciLoadPicture.Name = "lciLoadPicture"
        Me.lciLoadPicture.Size = New System.Drawing.Size(227, 26)
        Me.lciLoadPicture.TextVisible = False
        '
        'lciRaceToken
        '
        Me.lciRaceToken.Control = Me.tknRace
        Me.lciRaceToken.Location = New System.Drawing.Point(427, 194)
        Me.lciRaceToken.Name = "lciRaceToken"
        Me.lciRaceToken.Size = New System.Drawing.Size(440, 24)
        Me.lciRaceToken.Text = "Race"
        Me.lciRaceToken.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciLanguage
        '
        Me.lciLanguage.Control = Me.cboLanguage
        Me.lciLanguage.Location = New System.Drawing.Point(0, 218)
        Me.lciLanguage.Name = "lciLanguage"
        Me.lciLanguage.Size = New System.Drawing.Size(427, 24)
        Me.lciLanguage.Text = "Language"
        Me.lciLanguage.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciEmail
        '
        Me.lciEmail.Control = Me.txtEmail
        Me.lciEmail.Location = New System.Drawing.Point(0, 194)
        Me.lciEmail.Name = "lciEmail"
        Me.lciEmail.Size = New System.Drawing.Size(427, 24)
        Me.lciEmail.Text = "Personal Email        "
        Me.lciEmail.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciZip
        '
        Me.lciZip.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciZip.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lciZip.Control = Me.txtZip
        Me.lciZip.Location = New System.Drawing.Point(0, 72)
        Me.lciZip.Name = "lciZip"
        Me.lciZip.Size = New System.Drawing.Size(427, 24)
        Me.lciZip.Text = "Zip"
        Me.lciZip.TextLocation = DevExpress.Utils.Locations.Left
        Me.lciZip.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciDOB
        '
        Me.lciDOB.Control = Me.dtpDOB
        Me.lciDOB.Location = New System.Drawing.Point(0, 120)
        Me.lciDOB.Name = "lciDOB"
        Me.lciDOB.Size = New System.Drawing.Size(427, 26)
        Me.lciDOB.Text = "Date of Birth"
        Me.lciDOB.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciMaritalStatus
        '
        Me.lciMaritalStatus.Control = Me.cboMarital
        Me.lciMaritalStatus.Location = New System.Drawing.Point(427, 120)
        Me.lciMaritalStatus.Name = "lciMaritalStatus"
        Me.lciMaritalStatus.Size = New System.Drawing.Size(440, 24)
        Me.lciMaritalStatus.Text = "Marital Status"
        Me.lciMaritalStatus.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciEthnicity
        '
        Me.lciEthnicity.Control = Me.cboEthnicity
        Me.lciEthnicity.Location = New System.Drawing.Point(427, 218)
        Me.lciEthnicity.Name = "lciEthnicity"
        Me.lciEthnicity.Size = New System.Drawing.Size(440, 24)
        Me.lciEthnicity.Text = "Ethnicity"
        Me.lciEthnicity.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciLastVisitDate
        '
        Me.lciLastVisitDate.Control = Me.dtpLastVisit
        Me.lciLastVisitDate.Location = New System.Drawing.Point(427, 242)
        Me.lciLastVisitDate.Name = "lciLastVisitDate"
        Me.lciLastVisitDate.Size = New System.Drawing.Size(440, 26)
        Me.lciLastVisitDate.Text = "Last Visit Date"
        Me.lciLastVisitDate.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciCmdClearPicture
        '
        Me.lciCmdClearPicture.Control = Me.cmdClearPicture
        Me.lciCmdClearPicture.Location = New System.Drawing.Point(867, 220)
        Me.lciCmdClearPicture.Name = "lciCmdClearPicture"
        Me.lciCmdClearPicture.Size = New System.Drawing.Size(227, 26)
        Me.lciCmdClearPicture.TextVisible = False
        '
        'lciPatCat1
        '
        Me.lciPatCat1.Control = Me.lupPatCat1
        Me.lciPatCat1.Location = New System.Drawing.Point(0, 268)
        Me.lciPatCat1.Name = "lciPatCat1"
        Me.lciPatCat1.Size = New System.Drawing.Size(427, 24)
        Me.lciPatCat1.Text = "Patient Category 1"
        Me.lciPatCat1.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciPatCat2
        '
        Me.lciPatCat2.Control = Me.lupPatCat2
        Me.lciPatCat2.Location = New System.Drawing.Point(427, 268)
        Me.lciPatCat2.Name = "lciPatCat2"
        Me.lciPatCat2.Size = New System.Drawing.Size(440, 24)
        Me.lciPatCat2.Text = "Patient Category 2"
        Me.lciPatCat2.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciInactive
        '
        Me.lciInactive.Control = Me.chkInactive
        Me.lciInactive.Location = New System.Drawing.Point(867, 246)
        Me.lciInactive.Name = "lciInactive"
        Me.lciInactive.Size = New System.Drawing.Size(227, 46)
        Me.lciInactive.TextVisible = False
        '
        'lciSalutation
        '
        Me.lciSalutation.Control = Me.cboSalutation
        Me.lciSalutation.Location = New System.Drawing.Point(656, 24)
        Me.lciSalutation.Name = "lciSalutation"
        Me.lciSalutation.Size = New System.Drawing.Size(211, 24)
        Me.lciSalutation.Text = "Salutation"
        Me.lciSalutation.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciIdentityGender
        '
        Me.lciIdentityGender.Control = Me.cboIdentityGender
        Me.lciIdentityGender.Location = New System.Drawing.Point(427, 96)
        Me.lciIdentityGender.Name = "lciIdentityGender"
        Me.lciIdentityGender.Size = New System.Drawing.Size(440, 24)
        Me.lciIdentityGender.Text = "Identity Gender"
        Me.lciIdentityGender.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciSSN
        '
        Me.lciSSN.Control = Me.txtSSN
        Me.lciSSN.Location = New System.Drawing.Point(427, 168)
        Me.lciSSN.Name = "lciSSN"
        Me.lciSSN.Size = New System.Drawing.Size(440, 26)
        Me.lciSSN.Text = "Social Security       "
        Me.lciSSN.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciWorkExt
        '
        Me.lciWorkExt.Control = Me.txtWorkExt
        Me.lciWorkExt.Location = New System.Drawing.Point(312, 170)
        Me.lciWorkExt.Name = "lciWorkExt"
        Me.lciWorkExt.Size = New System.Drawing.Size(115, 24)
        Me.lciWorkExt.Text = "Extension"
        Me.lciWorkExt.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciWorkExt.TextSize = New System.Drawing.Size(47, 13)
        Me.lciWorkExt.TextToControlDistance = 5
        '
        'lcgContacts
        '
        Me.lcgContacts.ExpandOnDoubleClick = True
        Me.lcgContacts.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgContacts.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciOtherPhone, Me.lciPhone, Me.lciFax, Me.lciEmergencyContact, Me.lciEmergencyNote, Me.lciWorkEmail, Me.lciEmergencyPhone})
        Me.lcgContacts.Location = New System.Drawing.Point(0, 338)
        Me.lcgContacts.Name = "lcgContacts"
        Me.lcgContacts.Size = New System.Drawing.Size(1118, 140)
        Me.lcgContacts.Text = "Alternate Contact Information"
        '
        'lciOtherPhone
        '
        Me.lciOtherPhone.Control = Me.txtAlternatePhone2
        Me.lciOtherPhone.Location = New System.Drawing.Point(0, 24)
        Me.lciOtherPhone.Name = "lciOtherPhone"
        Me.lciOtherPhone.Size = New System.Drawing.Size(542, 24)
        Me.lciOtherPhone.Text = "Other Phone 2"
        Me.lciOtherPhone.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciPhone
        '
        Me.lciPhone.Control = Me.txtAlternatePhone1
        Me.lciPhone.Location = New System.Drawing.Point(0, 0)
        Me.lciPhone.Name = "lciPhone"
        Me.lciPhone.Size = New System.Drawing.Size(542, 24)
        Me.lciPhone.Text = "Other Phone 1"
        Me.lciPhone.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciFax
        '
        Me.lciFax.Control = Me.txtFax
        Me.lciFax.Location = New System.Drawing.Point(542, 0)
        Me.lciFax.Name = "lciFax"
        Me.lciFax.Size = New System.Drawing.Size(552, 24)
        Me.lciFax.Text = "Fax"
        Me.lciFax.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciEmergencyContact
        '
        Me.lciEmergencyContact.Control = Me.txtEmergencyContactName
        Me.lciEmergencyContact.Location = New System.Drawing.Point(0, 48)
        Me.lciEmergencyContact.Name = "lciEmergencyContact"
        Me.lciEmergencyContact.Size = New System.Drawing.Size(542, 24)
        Me.lciEmergencyContact.Text = "Emergency Contact"
        Me.lciEmergencyContact.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciEmergencyNote
        '
        Me.lciEmergencyNote.Control = Me.txtEmergencyContactNote
        Me.lciEmergencyNote.Location = New System.Drawing.Point(0, 72)
        Me.lciEmergencyNote.Name = "lciEmergencyNote"
        Me.lciEmergencyNote.Size = New System.Drawing.Size(1094, 24)
        Me.lciEmergencyNote.Text = "Emergency Contact Note"
        Me.lciEmergencyNote.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciWorkEmail
        '
        Me.lciWorkEmail.Control = Me.txtWorkEmail
        Me.lciWorkEmail.Location = New System.Drawing.Point(542, 24)
        Me.lciWorkEmail.Name = "lciWorkEmail"
        Me.lciWorkEmail.Size = New System.Drawing.Size(552, 24)
        Me.lciWorkEmail.Text = "Work Email"
        Me.lciWorkEmail.TextSize = New System.Drawing.Size(153, 13)
        '
        'lciEmergencyPhone
        '
        Me.lciEmergencyPhone.Control = Me.txtEmergencyContactPhone
        Me.lciEmergencyPhone.Location = New System.Drawing.Point(542, 48)
        Me.lciEmergencyPhone.Name = "lciEmergencyPhone"
        Me.lciEmergencyPhone.Size = New System.Drawing.Size(552, 24)
        Me.lciEmergencyPhone.Text = "Emergency Phone"
        Me.lciEmergencyPhone.TextSize = New System.Drawing.Size(153, 13)
        '
        'lcgWarnings
        '
        Me.lcgWarnings.ExpandOnDoubleClick = True
        Me.lcgWarnings.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgWarnings.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciWarnings})
        Me.lcgWarnings.Location = New System.Drawing.Point(0, 2339)
        Me.lcgWarnings.Name = "lcgWarnings"
        Me.lcgWarnings.Size = New System.Drawing.Size(1118, 244)
        Me.lcgWarnings.Text = "Warnings"
        '
        'lciWarnings
        '
        Me.lciWarnings.Control = Me.flxWarnings
        Me.lciWarnings.Location = New System.Drawing.Point(0, 0)
        Me.lciWarnings.MinSize = New System.Drawing.Size(104, 200)
        Me.lciWarnings.Name = "lciWarnings"
        Me.lciWarnings.Size = New System.Drawing.Size(1094, 200)
        Me.lciWarnings.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciWarnings.TextVisible = False
        '
        'lcgDocs
        '
        Me.lcgDocs.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Remove", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Favorites", True, ButtonImageOptions6, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgDocs.ExpandOnDoubleClick = True
        Me.lcgDocs.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgDocs.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciDocuments})
        Me.lcgDocs.Location = New System.Drawing.Point(0, 2583)
        Me.lcgDocs.Name = "lcgDocs"
        Me.lcgDocs.Size = New System.Drawing.Size(1118, 200)
        Me.lcgDocs.Text = "Documents"
        '
        'lciDocuments
        '
        Me.lciDocuments.Control = Me.flxSupportingDocs
        Me.lciDocuments.Location = New System.Drawing.Point(0, 0)
        Me.lciDocuments.MinSize = New System.Drawing.Size(189, 154)
        Me.lciDocuments.Name = "lciDocuments"
        Me.lciDocuments.Size = New System.Drawing.Size(1094, 154)
        Me.lciDocuments.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciDocuments.Text = "Documents"
        Me.lciDocuments.TextLocation = DevExpress.Utils.Locations.Right
        Me.lciDocuments.TextVisible = False
        '
        'lcgPatientNotes
        '
        Me.lcgPatientNotes.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Add", True, ButtonImageOptions7, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Edit", True, ButtonImageOptions8, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Delete", True, ButtonImageOptions9, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgPatientNotes.ExpandOnDoubleClick = True
        Me.lcgPatientNotes.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgPatientNotes.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPatientNotes})
        Me.lcgPatientNotes.Location = New System.Drawing.Point(0, 2783)
        Me.lcgPatientNotes.Name = "lcgPatientNotes"
        Me.lcgPatientNotes.Size = New System.Drawing.Size(1118, 196)
        Me.lcgPatientNotes.Text = "Patient Notes"
        '
        'lciPatientNotes
        '
        Me.lciPatientNotes.Control = Me.flxPatientNotes
        Me.lciPatientNotes.Location = New System.Drawing.Point(0, 0)
        Me.lciPatientNotes.MinSize = New System.Drawing.Size(261, 150)
        Me.lciPatientNotes.Name = "lciPatientNotes"
        Me.lciPatientNotes.Size = New System.Drawing.Size(1094, 150)
        Me.lciPatientNotes.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciPatientNotes.Text = "Patient Notes"
        Me.lciPatientNotes.TextVisible = False
        '
        'cmdExpandCollapseNav
        '
        Me.cmdExpandCollapseNav.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmdExpandCollapseNav.Location = New System.Drawing.Point(0, 0)
        Me.cmdExpandCollapseNav.Name = "cmdExpandCollapseNav"
        Me.cmdExpandCollapseNav.Size = New System.Drawing.Size(20, 872)
        Me.cmdExpandCollapseNav.TabIndex = 2
        Me.cmdExpandCollapseNav.Text = "<"
        Me.cmdExpandCollapseNav.UseVisualStyleBackColor = True
        '
        'GridView12
        '
        Me.GridView12.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView12.Name = "GridView12"
        Me.GridView12.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView12.OptionsView.ShowGroupPanel = False
        '
        'GridView11
        '
        Me.GridView11.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView11.Name = "GridView11"
        Me.GridView11.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView11.OptionsView.ShowGroupPanel = False
        '
        'GridView10
        '
        Me.GridView10.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView10.Name = "GridView10"
        Me.GridView10.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView10.OptionsView.ShowGroupPanel = False
        '
        'GridView9
        '
        Me.GridView9.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView9.Name = "GridView9"
        Me.GridView9.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView9.OptionsView.ShowGroupPanel = False
        '
        'GridView8
        '
        Me.GridView8.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView8.Name = "GridView8"
        Me.GridView8.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView8.OptionsView.ShowGroupPanel = False
        '
        'GridView7
        '
        Me.GridView7.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView7.Name = "GridView7"
        Me.GridView7.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView7.OptionsView.ShowGroupPanel = False
        '
        'GridView6
        '
        Me.GridView6.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView6.Name = "GridView6"
        Me.GridView6.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView6.OptionsView.ShowGroupPanel = False
        '
        'GridView5
        '
        Me.GridView5.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView5.OptionsView.ShowGroupPanel = False
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit8View
        '
        Me.SearchLookUpEdit8View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit8View.Name = "SearchLookUpEdit8View"
        Me.SearchLookUpEdit8View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit8View.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit7View
        '
        Me.SearchLookUpEdit7View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit7View.Name = "SearchLookUpEdit7View"
        Me.SearchLookUpEdit7View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit7View.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit6View
        '
        Me.SearchLookUpEdit6View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit6View.Name = "SearchLookUpEdit6View"
        Me.SearchLookUpEdit6View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit6View.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit5View
        '
        Me.SearchLookUpEdit5View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit5View.Name = "SearchLookUpEdit5View"
        Me.SearchLookUpEdit5View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit5View.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit4View
        '
        Me.SearchLookUpEdit4View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit4View.Name = "SearchLookUpEdit4View"
        Me.SearchLookUpEdit4View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit4View.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit3View
        '
        Me.SearchLookUpEdit3View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit3View.Name = "SearchLookUpEdit3View"
        Me.SearchLookUpEdit3View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit3View.OptionsView.ShowGroupPanel = False
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit2View
        '
        Me.SearchLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit2View.Name = "SearchLookUpEdit2View"
        Me.SearchLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit2View.OptionsView.ShowGroupPanel = False
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridView71
        '
        Me.GridView71.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView71.Name = "GridView71"
        Me.GridView71.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView71.OptionsView.ShowGroupPanel = False
        '
        'GridView81
        '
        Me.GridView81.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView81.Name = "GridView81"
        Me.GridView81.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView81.OptionsView.ShowGroupPanel = False
        '
        'GridView811
        '
        Me.GridView811.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView811.Name = "GridView811"
        Me.GridView811.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView811.OptionsView.ShowGroupPanel = False
        '
        'GridView711
        '
        Me.GridView711.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView711.Name = "GridView711"
        Me.GridView711.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView711.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit4View1
        '
        Me.SearchLookUpEdit4View1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit4View1.Name = "SearchLookUpEdit4View1"
        Me.SearchLookUpEdit4View1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit4View1.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit4View2
        '
        Me.SearchLookUpEdit4View2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit4View2.Name = "SearchLookUpEdit4View2"
        Me.SearchLookUpEdit4View2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit4View2.OptionsView.ShowGroupPanel = False
        '
        'SearchLookUpEdit4View3
        '
        Me.SearchLookUpEdit4View3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit4View3.Name = "SearchLookUpEdit4View3"
        Me.SearchLookUpEdit4View3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit4View3.OptionsView.ShowGroupPanel = False
        '
        'tmrGo
        '
        Me.tmrGo.Interval = 1
        '
        'frmPatient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1175, 897)
        Me.Controls.Add(Me.splitNav)
        Me.Controls.Add(Me.tbrPatients)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPatient"
        Me.Text = "Patients"
        Me.tbrPatients.ResumeLayout(False)
        Me.tbrPatients.PerformLayout()
        Me.splitNav.Panel1.ResumeLayout(False)
        Me.splitNav.Panel2.ResumeLayout(False)
        CType(Me.splitNav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitNav.ResumeLayout(False)
        CType(Me.accSections, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAccordionShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlPatients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlPatients.ResumeLayout(False)
        CType(Me.splitAuths.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitAuths.Panel1.ResumeLayout(False)
        CType(Me.splitAuths.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitAuths.Panel2.ResumeLayout(False)
        CType(Me.splitAuths, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitAuths.ResumeLayout(False)
        CType(Me.gridAuths, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewAuths, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlAuthDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlAuthDetails.ResumeLayout(False)
        CType(Me.txtAuthNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpAuthExpires.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpAuthExpires.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udAuthVisitsAllowed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAuthInsurance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthAllowedAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthAmountUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthAmountRemaining.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthVisitsUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthVisitsRemaining.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthBillingsUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthBillingsRemaining.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthApptsRemaining.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthApptsUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthInsurance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthAllowedAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciVisitsAllowed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthVisitsUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthVisitsRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthApptsRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthApptsUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthBillingsUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthBillingsRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthAmountUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthAmountRemaining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAuthOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridDx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewDx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseExpirationDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCaseExpirationDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseSecondaryInsuranceName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseTertiaryInsName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCasePrimaryInsuranceName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseQCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupRPEmployer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupArStatusCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupPatCat2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupPatCat1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxWarnings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxPatientNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePrimarySubscriberPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePrimarySubscriberGuarantor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxEligibility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupRPPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupRPGuarantor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupRPAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseReferringProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseAttorney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseSupervisingProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseDefaultProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePCP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseReferringPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseFacility.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseEmployer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseSecondaryIns.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseTertiaryIns.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePrimaryInsurance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseMSPReason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCaseTertiaryInsType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCasePrimaryInsType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxCaseClaimDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tknCaseSpinalConditionCodes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tknRace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.flxMedications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxMedicalHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        CType(Me.flxSupportingDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleInitial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNickname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGender.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCasePrimaryID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePrimaryExpiration.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePrimaryExpiration.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCasePrimaryGroupName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePrimaryIssueDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpCasePrimaryIssueDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCasePrimaryGroupID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseCoPay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHomePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobilePhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkExt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEthnicity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMarital.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCasePrimaryAuth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCasePrimarySubscriberRelationship.Properties, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


End Class
