Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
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
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject37 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject38 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject39 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject40 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        '
        'txtCaseCause
        '
        Me.txtCaseCause.Size = New System.Drawing.Size(377, 20)
        Me.txtCaseCause.StyleController = Me.LayoutControlPatients
        Me.txtCaseCause.TabIndex = 159
        '
        'txtCaseExternalID
        '
        Me.txtCaseExternalID.EnterMoveNextControl = True
        Me.txtCaseExternalID.Location = New System.Drawing.Point(193, 1825)
        Me.txtCaseExternalID.Name = "txtCaseExternalID"
        Me.txtCaseExternalID.Size = New System.Drawing.Size(371, 20)
        Me.txtCaseExternalID.StyleController = Me.LayoutControlPatients
        Me.txtCaseExternalID.TabIndex = 160
        '
        'dtpCaseInitialDate
        '
        Me.dtpCaseInitialDate.EditValue = Nothing
        Me.dtpCaseInitialDate.EnterMoveNextControl = True
        Me.dtpCaseInitialDate.Location = New System.Drawing.Point(181, 570)
        Me.dtpCaseInitialDate.Name = "dtpCaseInitialDate"
        EditorButtonImageOptions1.Image = My.Resources.Resources.calendar
        Me.dtpCaseInitialDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseInitialDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseInitialDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseInitialDate.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpCaseInitialDate.Size = New System.Drawing.Size(296, 22)
        Me.dtpCaseInitialDate.StyleController = Me.LayoutControlPatients
        Me.dtpCaseInitialDate.TabIndex = 161
        '
        'dtpCaseReferringDateLastSeen
        '
        Me.dtpCaseReferringDateLastSeen.EditValue = Nothing
        Me.dtpCaseReferringDateLastSeen.EnterMoveNextControl = True
        Me.dtpCaseReferringDateLastSeen.Location = New System.Drawing.Point(599, 425)
        Me.dtpCaseReferringDateLastSeen.Name = "dtpCaseReferringDateLastSeen"
        EditorButtonImageOptions2.Image = My.Resources.Resources.calendar
        Me.dtpCaseReferringDateLastSeen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseReferringDateLastSeen.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseReferringDateLastSeen.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseReferringDateLastSeen.Size = New System.Drawing.Size(261, 22)
        Me.dtpCaseReferringDateLastSeen.StyleController = Me.LayoutControlPatients
        Me.dtpCaseReferringDateLastSeen.TabIndex = 163
        '
        'dtpCaseReferringReferralDate
        '
        Me.dtpCaseReferringReferralDate.EditValue = Nothing
        Me.dtpCaseReferringReferralDate.EnterMoveNextControl = True
        Me.dtpCaseReferringReferralDate.Location = New System.Drawing.Point(599, 451)
        Me.dtpCaseReferringReferralDate.Name = "dtpCaseReferringReferralDate"
        EditorButtonImageOptions3.Image = My.Resources.Resources.calendar
        Me.dtpCaseReferringReferralDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseReferringReferralDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseReferringReferralDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseReferringReferralDate.Size = New System.Drawing.Size(261, 22)
        Me.dtpCaseReferringReferralDate.StyleController = Me.LayoutControlPatients
        Me.dtpCaseReferringReferralDate.TabIndex = 164
        '
        'dtpCaseSecondaryExpiration
        '
        Me.dtpCaseSecondaryExpiration.EditValue = Nothing
        Me.dtpCaseSecondaryExpiration.EnterMoveNextControl = True
        Me.dtpCaseSecondaryExpiration.Location = New System.Drawing.Point(682, 750)
        Me.dtpCaseSecondaryExpiration.Name = "dtpCaseSecondaryExpiration"
        EditorButtonImageOptions4.Image = My.Resources.Resources.calendar
        Me.dtpCaseSecondaryExpiration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseSecondaryExpiration.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseSecondaryExpiration.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpCaseSecondaryExpiration.Size = New System.Drawing.Size(420, 22)
        Me.dtpCaseSecondaryExpiration.StyleController = Me.LayoutControlPatients
        Me.dtpCaseSecondaryExpiration.TabIndex = 27
        '
        'txtCaseSecondaryAuth
        '
        Me.txtCaseSecondaryAuth.EnterMoveNextControl = True
        Me.txtCaseSecondaryAuth.Location = New System.Drawing.Point(193, 776)
        Me.txtCaseSecondaryAuth.Name = "txtCaseSecondaryAuth"
        Me.txtCaseSecondaryAuth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCaseSecondaryAuth.Size = New System.Drawing.Size(328, 20)
        Me.txtCaseSecondaryAuth.StyleController = Me.LayoutControlPatients
        Me.txtCaseSecondaryAuth.TabIndex = 41
        '
        'txtCaseSecondaryGroupID
        '
        Me.txtCaseSecondaryGroupID.EnterMoveNextControl = True
        Me.txtCaseSecondaryGroupID.Location = New System.Drawing.Point(193, 702)
        Me.txtCaseSecondaryGroupID.Name = "txtCaseSecondaryGroupID"
        Me.txtCaseSecondaryGroupID.Size = New System.Drawing.Size(328, 20)
        Me.txtCaseSecondaryGroupID.StyleController = Me.LayoutControlPatients
        Me.txtCaseSecondaryGroupID.TabIndex = 28
        '
        'txtCaseSecondaryClaimNumber
        '
        Me.txtCaseSecondaryClaimNumber.EnterMoveNextControl = True
        Me.txtCaseSecondaryClaimNumber.Location = New System.Drawing.Point(193, 726)
        Me.txtCaseSecondaryClaimNumber.Name = "txtCaseSecondaryClaimNumber"
        Me.txtCaseSecondaryClaimNumber.Size = New System.Drawing.Size(328, 20)
        Me.txtCaseSecondaryClaimNumber.StyleController = Me.LayoutControlPatients
        Me.txtCaseSecondaryClaimNumber.TabIndex = 42
        '
        'dtpCaseSecondaryIssueDate
        '
        Me.dtpCaseSecondaryIssueDate.EditValue = Nothing
        Me.dtpCaseSecondaryIssueDate.EnterMoveNextControl = True
        Me.dtpCaseSecondaryIssueDate.Location = New System.Drawing.Point(193, 750)
        Me.dtpCaseSecondaryIssueDate.Name = "dtpCaseSecondaryIssueDate"
        EditorButtonImageOptions5.Image = My.Resources.Resources.calendar
        Me.dtpCaseSecondaryIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseSecondaryIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseSecondaryIssueDate.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpCaseSecondaryIssueDate.Size = New System.Drawing.Size(328, 22)
        Me.dtpCaseSecondaryIssueDate.StyleController = Me.LayoutControlPatients
        Me.dtpCaseSecondaryIssueDate.TabIndex = 26
        '
        'cboCaseSecondarySubscriberRelationship
        '
        Me.cboCaseSecondarySubscriberRelationship.EnterMoveNextControl = True
        Me.cboCaseSecondarySubscriberRelationship.Location = New System.Drawing.Point(193, 800)
        Me.cboCaseSecondarySubscriberRelationship.Name = "cboCaseSecondarySubscriberRelationship"
        Me.cboCaseSecondarySubscriberRelationship.Properties.AllowMouseWheel = False
        Me.cboCaseSecondarySubscriberRelationship.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseSecondarySubscriberRelationship.Properties.Items.AddRange(New Object() {"18 Self", "01 Spouse", "19 Child", "20 Employee", "21 Unknown", "39 Organ Donor", "40 Cadaver Donor", "53 Life Partner", "G8 Other Relationship"})
        Me.cboCaseSecondarySubscriberRelationship.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseSecondarySubscriberRelationship.Size = New System.Drawing.Size(328, 20)
        Me.cboCaseSecondarySubscriberRelationship.StyleController = Me.LayoutControlPatients
        Me.cboCaseSecondarySubscriberRelationship.TabIndex = 45
        '
        'chkCaseSecondaryAutoBill
        '
        Me.chkCaseSecondaryAutoBill.EnterMoveNextControl = True
        Me.chkCaseSecondaryAutoBill.Location = New System.Drawing.Point(895, 630)
        Me.chkCaseSecondaryAutoBill.Name = "chkCaseSecondaryAutoBill"
        Me.chkCaseSecondaryAutoBill.Properties.Caption = "Bill Automatically (after Primary)"
        Me.chkCaseSecondaryAutoBill.Size = New System.Drawing.Size(207, 20)
        Me.chkCaseSecondaryAutoBill.StyleController = Me.LayoutControlPatients
        Me.chkCaseSecondaryAutoBill.TabIndex = 44
        '
        'txtCaseSecondaryID
        '
        Me.txtCaseSecondaryID.EnterMoveNextControl = True
        Me.txtCaseSecondaryID.Location = New System.Drawing.Point(193, 654)
        Me.txtCaseSecondaryID.Name = "txtCaseSecondaryID"
        Me.txtCaseSecondaryID.Size = New System.Drawing.Size(328, 20)
        Me.txtCaseSecondaryID.StyleController = Me.LayoutControlPatients
        Me.txtCaseSecondaryID.TabIndex = 23
        '
        'txtCaseSecondaryGroupName
        '
        Me.txtCaseSecondaryGroupName.EnterMoveNextControl = True
        Me.txtCaseSecondaryGroupName.Location = New System.Drawing.Point(682, 702)
        Me.txtCaseSecondaryGroupName.Name = "txtCaseSecondaryGroupName"
        Me.txtCaseSecondaryGroupName.Size = New System.Drawing.Size(420, 20)
        Me.txtCaseSecondaryGroupName.StyleController = Me.LayoutControlPatients
        Me.txtCaseSecondaryGroupName.TabIndex = 29
        '
        'cboCaseSecondaryAcceptAssignment
        '
        Me.cboCaseSecondaryAcceptAssignment.EnterMoveNextControl = True
        Me.cboCaseSecondaryAcceptAssignment.Location = New System.Drawing.Point(682, 776)
        Me.cboCaseSecondaryAcceptAssignment.Name = "cboCaseSecondaryAcceptAssignment"
        Me.cboCaseSecondaryAcceptAssignment.Properties.AllowMouseWheel = False
        Me.cboCaseSecondaryAcceptAssignment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseSecondaryAcceptAssignment.Properties.Items.AddRange(New Object() {"A - Assignment Accepted", "B - Clinical Lab Services Only", "C - Not Assigned"})
        Me.cboCaseSecondaryAcceptAssignment.Size = New System.Drawing.Size(420, 20)
        Me.cboCaseSecondaryAcceptAssignment.StyleController = Me.LayoutControlPatients
        Me.cboCaseSecondaryAcceptAssignment.TabIndex = 43
        '
        'txtCaseTertiaryID
        '
        Me.txtCaseTertiaryID.EnterMoveNextControl = True
        Me.txtCaseTertiaryID.Location = New System.Drawing.Point(193, 654)
        Me.txtCaseTertiaryID.Name = "txtCaseTertiaryID"
        Me.txtCaseTertiaryID.Size = New System.Drawing.Size(324, 20)
        Me.txtCaseTertiaryID.StyleController = Me.LayoutControlPatients
        Me.txtCaseTertiaryID.TabIndex = 23
        '
        'dtpCaseTertiaryExpiration
        '
        Me.dtpCaseTertiaryExpiration.EditValue = Nothing
        Me.dtpCaseTertiaryExpiration.EnterMoveNextControl = True
        Me.dtpCaseTertiaryExpiration.Location = New System.Drawing.Point(678, 726)
        Me.dtpCaseTertiaryExpiration.Name = "dtpCaseTertiaryExpiration"
        EditorButtonImageOptions6.Image = My.Resources.Resources.calendar
        Me.dtpCaseTertiaryExpiration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseTertiaryExpiration.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseTertiaryExpiration.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseTertiaryExpiration.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpCaseTertiaryExpiration.Size = New System.Drawing.Size(424, 22)
        Me.dtpCaseTertiaryExpiration.StyleController = Me.LayoutControlPatients
        Me.dtpCaseTertiaryExpiration.TabIndex = 27
        '
        'txtCaseTertiaryGroupName
        '
        Me.txtCaseTertiaryGroupName.EnterMoveNextControl = True
        Me.txtCaseTertiaryGroupName.Location = New System.Drawing.Point(678, 678)
        Me.txtCaseTertiaryGroupName.Name = "txtCaseTertiaryGroupName"
        Me.txtCaseTertiaryGroupName.Size = New System.Drawing.Size(424, 20)
        Me.txtCaseTertiaryGroupName.StyleController = Me.LayoutControlPatients
        Me.txtCaseTertiaryGroupName.TabIndex = 29
        '
        'txtCaseTertiaryAuth
        '
        Me.txtCaseTertiaryAuth.EnterMoveNextControl = True
        Me.txtCaseTertiaryAuth.Location = New System.Drawing.Point(193, 752)
        Me.txtCaseTertiaryAuth.Name = "txtCaseTertiaryAuth"
        Me.txtCaseTertiaryAuth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCaseTertiaryAuth.Size = New System.Drawing.Size(324, 20)
        Me.txtCaseTertiaryAuth.StyleController = Me.LayoutControlPatients
        Me.txtCaseTertiaryAuth.TabIndex = 41
        '
        'dtpCaseTertiaryIssueDate
        '
        Me.dtpCaseTertiaryIssueDate.EditValue = Nothing
        Me.dtpCaseTertiaryIssueDate.EnterMoveNextControl = True
        Me.dtpCaseTertiaryIssueDate.Location = New System.Drawing.Point(193, 726)
        Me.dtpCaseTertiaryIssueDate.Name = "dtpCaseTertiaryIssueDate"
        EditorButtonImageOptions7.Image = My.Resources.Resources.calendar
        Me.dtpCaseTertiaryIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseTertiaryIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseTertiaryIssueDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseTertiaryIssueDate.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpCaseTertiaryIssueDate.Size = New System.Drawing.Size(324, 22)
        Me.dtpCaseTertiaryIssueDate.StyleController = Me.LayoutControlPatients
        Me.dtpCaseTertiaryIssueDate.TabIndex = 26
        '
        'txtCaseTertiaryGroupID
        '
        Me.txtCaseTertiaryGroupID.EnterMoveNextControl = True
        Me.txtCaseTertiaryGroupID.Location = New System.Drawing.Point(193, 678)
        Me.txtCaseTertiaryGroupID.Name = "txtCaseTertiaryGroupID"
        Me.txtCaseTertiaryGroupID.Size = New System.Drawing.Size(324, 20)
        Me.txtCaseTertiaryGroupID.StyleController = Me.LayoutControlPatients
        Me.txtCaseTertiaryGroupID.TabIndex = 28
        '
        'txtCaseTertiaryClaimNumber
        '
        Me.txtCaseTertiaryClaimNumber.EnterMoveNextControl = True
        Me.txtCaseTertiaryClaimNumber.Location = New System.Drawing.Point(193, 702)
        Me.txtCaseTertiaryClaimNumber.Name = "txtCaseTertiaryClaimNumber"
        Me.txtCaseTertiaryClaimNumber.Size = New System.Drawing.Size(324, 20)
        Me.txtCaseTertiaryClaimNumber.StyleController = Me.LayoutControlPatients
        Me.txtCaseTertiaryClaimNumber.TabIndex = 42
        '
        'chkCaseTertiaryAutoBill
        '
        Me.chkCaseTertiaryAutoBill.EnterMoveNextControl = True
        Me.chkCaseTertiaryAutoBill.Location = New System.Drawing.Point(905, 630)
        Me.chkCaseTertiaryAutoBill.Name = "chkCaseTertiaryAutoBill"
        Me.chkCaseTertiaryAutoBill.Properties.Caption = "Bill Automatically (after Secondary)"
        Me.chkCaseTertiaryAutoBill.Size = New System.Drawing.Size(197, 20)
        Me.chkCaseTertiaryAutoBill.StyleController = Me.LayoutControlPatients
        Me.chkCaseTertiaryAutoBill.TabIndex = 44
        '
        'cboCaseTertiaryAcceptAssignment
        '
        Me.cboCaseTertiaryAcceptAssignment.EnterMoveNextControl = True
        Me.cboCaseTertiaryAcceptAssignment.Location = New System.Drawing.Point(678, 752)
        Me.cboCaseTertiaryAcceptAssignment.Name = "cboCaseTertiaryAcceptAssignment"
        Me.cboCaseTertiaryAcceptAssignment.Properties.AllowMouseWheel = False
        Me.cboCaseTertiaryAcceptAssignment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseTertiaryAcceptAssignment.Properties.Items.AddRange(New Object() {"A - Assignment Accepted", "B - Clinical Lab Services Only", "C - Not Assigned"})
        Me.cboCaseTertiaryAcceptAssignment.Size = New System.Drawing.Size(424, 20)
        Me.cboCaseTertiaryAcceptAssignment.StyleController = Me.LayoutControlPatients
        Me.cboCaseTertiaryAcceptAssignment.TabIndex = 43
        '
        'cboCaseTertiarySubscriberRelationship
        '
        Me.cboCaseTertiarySubscriberRelationship.EnterMoveNextControl = True
        Me.cboCaseTertiarySubscriberRelationship.Location = New System.Drawing.Point(193, 776)
        Me.cboCaseTertiarySubscriberRelationship.Name = "cboCaseTertiarySubscriberRelationship"
        Me.cboCaseTertiarySubscriberRelationship.Properties.AllowMouseWheel = False
        Me.cboCaseTertiarySubscriberRelationship.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseTertiarySubscriberRelationship.Properties.Items.AddRange(New Object() {"18 Self", "01 Spouse", "19 Child", "20 Employee", "21 Unknown", "39 Organ Donor", "40 Cadaver Donor", "53 Life Partner", "G8 Other Relationship"})
        Me.cboCaseTertiarySubscriberRelationship.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseTertiarySubscriberRelationship.Size = New System.Drawing.Size(324, 20)
        Me.cboCaseTertiarySubscriberRelationship.StyleController = Me.LayoutControlPatients
        Me.cboCaseTertiarySubscriberRelationship.TabIndex = 45
        '
        'txtCaseSurgicalProcedure
        '
        Me.txtCaseSurgicalProcedure.EnterMoveNextControl = True
        Me.txtCaseSurgicalProcedure.Location = New System.Drawing.Point(672, 2225)
        Me.txtCaseSurgicalProcedure.Name = "txtCaseSurgicalProcedure"
        Me.txtCaseSurgicalProcedure.Size = New System.Drawing.Size(430, 20)
        Me.txtCaseSurgicalProcedure.StyleController = Me.LayoutControlPatients
        Me.txtCaseSurgicalProcedure.TabIndex = 168
        '
        'dtpCaseSurgeryDate
        '
        Me.dtpCaseSurgeryDate.EditValue = Nothing
        Me.dtpCaseSurgeryDate.EnterMoveNextControl = True
        Me.dtpCaseSurgeryDate.Location = New System.Drawing.Point(893, 2249)
        Me.dtpCaseSurgeryDate.Name = "dtpCaseSurgeryDate"
        EditorButtonImageOptions8.Image = My.Resources.Resources.calendar
        Me.dtpCaseSurgeryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseSurgeryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseSurgeryDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseSurgeryDate.Size = New System.Drawing.Size(209, 22)
        Me.dtpCaseSurgeryDate.StyleController = Me.LayoutControlPatients
        Me.dtpCaseSurgeryDate.TabIndex = 169
        '
        'cboLanguage
        '
        Me.cboLanguage.EnterMoveNextControl = True
        Me.cboLanguage.Location = New System.Drawing.Point(181, 264)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Properties.AllowMouseWheel = False
        Me.cboLanguage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboLanguage.Properties.Items.AddRange(New Object() {"Arabic", "Cantonese", "English", "French", "German", "Hindi", "Italian", "Japanese", "Korean", "Mandarin", "Other", "Persian", "Polish", "Portuguese", "Romanian", "Russian", "Spanish", "Tagalog", "Ukrainian", "Urdu", "Vietnamese"})
        Me.cboLanguage.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboLanguage.Size = New System.Drawing.Size(266, 20)
        Me.cboLanguage.StyleController = Me.LayoutControlPatients
        Me.cboLanguage.TabIndex = 175
        '
        'cmdLoadPicture
        '
        Me.cmdLoadPicture.Location = New System.Drawing.Point(891, 240)
        Me.cmdLoadPicture.Name = "cmdLoadPicture"
        Me.cmdLoadPicture.Size = New System.Drawing.Size(223, 22)
        Me.cmdLoadPicture.StyleController = Me.LayoutControlPatients
        Me.cmdLoadPicture.TabIndex = 177
        Me.cmdLoadPicture.TabStop = False
        Me.cmdLoadPicture.Text = "Load Picture"
        '
        'cboSalutation
        '
        Me.cboSalutation.EnterMoveNextControl = True
        Me.cboSalutation.Location = New System.Drawing.Point(837, 70)
        Me.cboSalutation.Name = "cboSalutation"
        Me.cboSalutation.Properties.AllowMouseWheel = False
        Me.cboSalutation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSalutation.Properties.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss", "Ms."})
        Me.cboSalutation.Size = New System.Drawing.Size(50, 20)
        Me.cboSalutation.StyleController = Me.LayoutControlPatients
        Me.cboSalutation.TabIndex = 178
        '
        'txtGuardian
        '
        Me.txtGuardian.EnterMoveNextControl = True
        Me.txtGuardian.Location = New System.Drawing.Point(193, 1917)
        Me.txtGuardian.Name = "txtGuardian"
        Me.txtGuardian.Size = New System.Drawing.Size(909, 20)
        Me.txtGuardian.StyleController = Me.LayoutControlPatients
        Me.txtGuardian.TabIndex = 179
        '
        'chkInactive
        '
        Me.chkInactive.EnterMoveNextControl = True
        Me.chkInactive.Location = New System.Drawing.Point(891, 292)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Properties.Appearance.Options.UseTextOptions = True
        Me.chkInactive.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkInactive.Properties.Caption = "Inactive"
        Me.chkInactive.Size = New System.Drawing.Size(223, 20)
        Me.chkInactive.StyleController = Me.LayoutControlPatients
        Me.chkInactive.TabIndex = 180
        Me.chkInactive.TabStop = False
        '
        'dtpCasePCPDNV
        '
        Me.dtpCasePCPDNV.EditValue = Nothing
        Me.dtpCasePCPDNV.EnterMoveNextControl = True
        Me.dtpCasePCPDNV.Location = New System.Drawing.Point(181, 399)
        Me.dtpCasePCPDNV.Name = "dtpCasePCPDNV"
        EditorButtonImageOptions9.Image = My.Resources.Resources.calendar
        Me.dtpCasePCPDNV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCasePCPDNV.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCasePCPDNV.Size = New System.Drawing.Size(257, 22)
        Me.dtpCasePCPDNV.StyleController = Me.LayoutControlPatients
        Me.dtpCasePCPDNV.TabIndex = 191
        '
        'dtpCaseReferringDNV
        '
        Me.dtpCaseReferringDNV.EditValue = Nothing
        Me.dtpCaseReferringDNV.EnterMoveNextControl = True
        Me.dtpCaseReferringDNV.Location = New System.Drawing.Point(599, 399)
        Me.dtpCaseReferringDNV.Name = "dtpCaseReferringDNV"
        EditorButtonImageOptions10.Image = My.Resources.Resources.calendar
        Me.dtpCaseReferringDNV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseReferringDNV.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseReferringDNV.Size = New System.Drawing.Size(261, 22)
        Me.dtpCaseReferringDNV.StyleController = Me.LayoutControlPatients
        Me.dtpCaseReferringDNV.TabIndex = 192
        '
        'cboCasePrimarySubscriberIs
        '
        Me.cboCasePrimarySubscriberIs.EnterMoveNextControl = True
        Me.cboCasePrimarySubscriberIs.Location = New System.Drawing.Point(700, 776)
        Me.cboCasePrimarySubscriberIs.Name = "cboCasePrimarySubscriberIs"
        Me.cboCasePrimarySubscriberIs.Properties.AllowMouseWheel = False
        Me.cboCasePrimarySubscriberIs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCasePrimarySubscriberIs.Properties.Items.AddRange(New Object() {"Another Patient", "Guarantor"})
        Me.cboCasePrimarySubscriberIs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCasePrimarySubscriberIs.Size = New System.Drawing.Size(402, 20)
        Me.cboCasePrimarySubscriberIs.StyleController = Me.LayoutControlPatients
        Me.cboCasePrimarySubscriberIs.TabIndex = 212
        '
        'lupCaseSecondaryInsType
        '
        Me.lupCaseSecondaryInsType.EditValue = ""
        Me.lupCaseSecondaryInsType.EnterMoveNextControl = True
        Me.lupCaseSecondaryInsType.Location = New System.Drawing.Point(682, 654)
        Me.lupCaseSecondaryInsType.Name = "lupCaseSecondaryInsType"
        Me.lupCaseSecondaryInsType.Properties.AllowMouseWheel = False
        Me.lupCaseSecondaryInsType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCaseSecondaryInsType.Properties.NullText = ""
        Me.lupCaseSecondaryInsType.Size = New System.Drawing.Size(420, 20)
        Me.lupCaseSecondaryInsType.StyleController = Me.LayoutControlPatients
        Me.lupCaseSecondaryInsType.TabIndex = 182
        '
        'lupCaseSecondarySubscriberGuarantor
        '
        Me.lupCaseSecondarySubscriberGuarantor.EnterMoveNextControl = True
        Me.lupCaseSecondarySubscriberGuarantor.FriendlyName = ""
        Me.lupCaseSecondarySubscriberGuarantor.Location = New System.Drawing.Point(193, 824)
        Me.lupCaseSecondarySubscriberGuarantor.Name = "lupCaseSecondarySubscriberGuarantor"
        Me.lupCaseSecondarySubscriberGuarantor.Properties.AllowMouseWheel = False
        Me.lupCaseSecondarySubscriberGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.lupCaseSecondarySubscriberGuarantor.Properties.NullText = ""
        Me.lupCaseSecondarySubscriberGuarantor.RefreshDataSourceAction = Nothing
        Me.lupCaseSecondarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseSecondarySubscriberGuarantor.ShowEditButton = False
        Me.lupCaseSecondarySubscriberGuarantor.ShowInsertButton = False
        Me.lupCaseSecondarySubscriberGuarantor.Size = New System.Drawing.Size(328, 20)
        Me.lupCaseSecondarySubscriberGuarantor.StyleController = Me.LayoutControlPatients
        Me.lupCaseSecondarySubscriberGuarantor.TabIndex = 214
        '
        'cboCaseSecondarySubscriberIs
        '
        Me.cboCaseSecondarySubscriberIs.EnterMoveNextControl = True
        Me.cboCaseSecondarySubscriberIs.Location = New System.Drawing.Point(682, 800)
        Me.cboCaseSecondarySubscriberIs.Name = "cboCaseSecondarySubscriberIs"
        Me.cboCaseSecondarySubscriberIs.Properties.AllowMouseWheel = False
        Me.cboCaseSecondarySubscriberIs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseSecondarySubscriberIs.Properties.Items.AddRange(New Object() {"Another Patient", "Guarantor"})
        Me.cboCaseSecondarySubscriberIs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseSecondarySubscriberIs.Size = New System.Drawing.Size(420, 20)
        Me.cboCaseSecondarySubscriberIs.StyleController = Me.LayoutControlPatients
        Me.cboCaseSecondarySubscriberIs.TabIndex = 212
        '
        'lupCaseSecondarySubscriberPatient
        '
        Me.lupCaseSecondarySubscriberPatient.EnterMoveNextControl = True
        Me.lupCaseSecondarySubscriberPatient.FriendlyName = ""
        Me.lupCaseSecondarySubscriberPatient.Location = New System.Drawing.Point(682, 824)
        Me.lupCaseSecondarySubscriberPatient.Name = "lupCaseSecondarySubscriberPatient"
        Me.lupCaseSecondarySubscriberPatient.Properties.AllowMouseWheel = False
        Me.lupCaseSecondarySubscriberPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.lupCaseSecondarySubscriberPatient.Properties.NullText = ""
        Me.lupCaseSecondarySubscriberPatient.RefreshDataSourceAction = Nothing
        Me.lupCaseSecondarySubscriberPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseSecondarySubscriberPatient.ShowEditButton = False
        Me.lupCaseSecondarySubscriberPatient.ShowInsertButton = False
        Me.lupCaseSecondarySubscriberPatient.Size = New System.Drawing.Size(420, 20)
        Me.lupCaseSecondarySubscriberPatient.StyleController = Me.LayoutControlPatients
        Me.lupCaseSecondarySubscriberPatient.TabIndex = 213
        '
        'cboCaseResponsibleParty
        '
        Me.cboCaseResponsibleParty.EnterMoveNextControl = True
        Me.cboCaseResponsibleParty.Location = New System.Drawing.Point(193, 1941)
        Me.cboCaseResponsibleParty.Name = "cboCaseResponsibleParty"
        Me.cboCaseResponsibleParty.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseResponsibleParty.Properties.Items.AddRange(New Object() {"Self", "Another Patient", "Guarantor", "Attorney", "Employer"})
        Me.cboCaseResponsibleParty.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseResponsibleParty.Size = New System.Drawing.Size(909, 20)
        Me.cboCaseResponsibleParty.StyleController = Me.LayoutControlPatients
        Me.cboCaseResponsibleParty.TabIndex = 190
        '
        'cboCaseBenefitsAssignmentIndicator
        '
        Me.cboCaseBenefitsAssignmentIndicator.EnterMoveNextControl = True
        Me.cboCaseBenefitsAssignmentIndicator.Location = New System.Drawing.Point(193, 2105)
        Me.cboCaseBenefitsAssignmentIndicator.Name = "cboCaseBenefitsAssignmentIndicator"
        Me.cboCaseBenefitsAssignmentIndicator.Properties.AllowMouseWheel = False
        Me.cboCaseBenefitsAssignmentIndicator.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseBenefitsAssignmentIndicator.Properties.Items.AddRange(New Object() {"Y - Yes", "N - No", "W - Not Applicable/Refused"})
        Me.cboCaseBenefitsAssignmentIndicator.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseBenefitsAssignmentIndicator.Size = New System.Drawing.Size(318, 20)
        Me.cboCaseBenefitsAssignmentIndicator.StyleController = Me.LayoutControlPatients
        Me.cboCaseBenefitsAssignmentIndicator.TabIndex = 193
        '
        'cboCaseReleaseOfInformationAuthorized
        '
        Me.cboCaseReleaseOfInformationAuthorized.EnterMoveNextControl = True
        Me.cboCaseReleaseOfInformationAuthorized.Location = New System.Drawing.Point(672, 2105)
        Me.cboCaseReleaseOfInformationAuthorized.Name = "cboCaseReleaseOfInformationAuthorized"
        Me.cboCaseReleaseOfInformationAuthorized.Properties.AllowMouseWheel = False
        Me.cboCaseReleaseOfInformationAuthorized.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseReleaseOfInformationAuthorized.Properties.Items.AddRange(New Object() {"Y = Yes, Provider has a signed statement on file", "I = Informed Consent to Release Medical Info"})
    End Sub

End Class
