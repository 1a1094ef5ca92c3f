Partial Class frmCase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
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
        txtCaseExternalID.Location = New System.Drawing.Point(193, 762)
        txtCaseExternalID.Name = "txtCaseExternalID"
        txtCaseExternalID.Size = New System.Drawing.Size(335, 20)
        txtCaseExternalID.StyleController = Me.LayoutControlCase
        txtCaseExternalID.TabIndex = 36
        txtCasePrimaryID.EnterMoveNextControl = True
        txtCasePrimaryID.Location = New System.Drawing.Point(193, 140)
        txtCasePrimaryID.Name = "txtCasePrimaryID"
        txtCasePrimaryID.Size = New System.Drawing.Size(312, 20)
        txtCasePrimaryID.StyleController = Me.LayoutControlCase
        txtCasePrimaryID.TabIndex = 1
        dtpCasePrimaryExpiration.EditValue = Nothing
        dtpCasePrimaryExpiration.EnterMoveNextControl = True
        dtpCasePrimaryExpiration.Location = New System.Drawing.Point(666, 212)
        dtpCasePrimaryExpiration.Name = "dtpCasePrimaryExpiration"
        EditorButtonImageOptions1.Image = Global.Phoenix.My.Resources.Resources.calendar
        dtpCasePrimaryExpiration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        dtpCasePrimaryExpiration.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        dtpCasePrimaryExpiration.Properties.MaskSettings.Set("mask", "d")
        dtpCasePrimaryExpiration.Properties.MaskSettings.Set("useAdvancingCaret", True)
        dtpCasePrimaryExpiration.Size = New System.Drawing.Size(456, 22)
        dtpCasePrimaryExpiration.StyleController = Me.LayoutControlCase
        dtpCasePrimaryExpiration.TabIndex = 1
        txtCasePrimaryGroupName.EnterMoveNextControl = True
        txtCasePrimaryGroupName.Location = New System.Drawing.Point(666, 164)
        txtCasePrimaryGroupName.Name = "txtCasePrimaryGroupName"
        txtCasePrimaryGroupName.Size = New System.Drawing.Size(456, 20)
        txtCasePrimaryGroupName.StyleController = Me.LayoutControlCase
        txtCasePrimaryGroupName.TabIndex = 1
        dtpCasePrimaryIssueDate.EditValue = Nothing
        dtpCasePrimaryIssueDate.EnterMoveNextControl = True
        dtpCasePrimaryIssueDate.Location = New System.Drawing.Point(193, 212)
        dtpCasePrimaryIssueDate.Name = "dtpCasePrimaryIssueDate"
        EditorButtonImageOptions2.Image = Global.Phoenix.My.Resources.Resources.calendar
        dtpCasePrimaryIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        dtpCasePrimaryIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        dtpCasePrimaryIssueDate.Properties.MaskSettings.Set("mask", "d")
        dtpCasePrimaryIssueDate.Properties.MaskSettings.Set("useAdvancingCaret", True)
        dtpCasePrimaryIssueDate.Size = New System.Drawing.Size(312, 22)
        dtpCasePrimaryIssueDate.StyleController = Me.LayoutControlCase
        dtpCasePrimaryIssueDate.TabIndex = 1
        txtCasePrimaryAuth.EnterMoveNextControl = True
        txtCasePrimaryAuth.Location = New System.Drawing.Point(193, 238)
        txtCasePrimaryAuth.Name = "txtCasePrimaryAuth"
        txtCasePrimaryAuth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        txtCasePrimaryAuth.Size = New System.Drawing.Size(312, 20)
        txtCasePrimaryAuth.StyleController = Me.LayoutControlCase
        txtCasePrimaryAuth.TabIndex = 1
        txtCasePrimaryGroupID.EnterMoveNextControl = True
        txtCasePrimaryGroupID.Location = New System.Drawing.Point(193, 164)
        txtCasePrimaryGroupID.Name = "txtCasePrimaryGroupID"
        txtCasePrimaryGroupID.Size = New System.Drawing.Size(312, 20)
        txtCasePrimaryGroupID.StyleController = Me.LayoutControlCase
        txtCasePrimaryGroupID.TabIndex = 1
        lupCasePrimaryInsType.EditValue = ""
        lupCasePrimaryInsType.EnterMoveNextControl = True
        lupCasePrimaryInsType.Location = New System.Drawing.Point(666, 140)
        lupCasePrimaryInsType.Name = "lupCasePrimaryInsType"
        lupCasePrimaryInsType.Properties.AllowMouseWheel = False
        lupCasePrimaryInsType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        lupCasePrimaryInsType.Properties.NullText = ""
        lupCasePrimaryInsType.Size = New System.Drawing.Size(456, 20)
        lupCasePrimaryInsType.StyleController = Me.LayoutControlCase
        lupCasePrimaryInsType.TabIndex = 1
        cboCasePrimarySubscriberRelationship.EnterMoveNextControl = True
        cboCasePrimarySubscriberRelationship.Location = New System.Drawing.Point(193, 262)
        cboCasePrimarySubscriberRelationship.Name = "cboCasePrimarySubscriberRelationship"
        cboCasePrimarySubscriberRelationship.Properties.AllowMouseWheel = False
        cboCasePrimarySubscriberRelationship.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCasePrimarySubscriberRelationship.Properties.Items.AddRange(New Object() {"18 Self", "01 Spouse", "19 Child", "20 Employee", "21 Unknown", "39 Organ Donor", "40 Cadaver Donor", "53 Life Partner", "G8 Other Relationship"})
        cboCasePrimarySubscriberRelationship.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboCasePrimarySubscriberRelationship.Size = New System.Drawing.Size(312, 20)
        cboCasePrimarySubscriberRelationship.StyleController = Me.LayoutControlCase
        cboCasePrimarySubscriberRelationship.TabIndex = 1
        lupCasePrimarySubscriberPatient.EnterMoveNextControl = True
        lupCasePrimarySubscriberPatient.FriendlyName = ""
        lupCasePrimarySubscriberPatient.Location = New System.Drawing.Point(193, 286)
        lupCasePrimarySubscriberPatient.Name = "lupCasePrimarySubscriberPatient"
        lupCasePrimarySubscriberPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        lupCasePrimarySubscriberPatient.Properties.NullText = ""
        lupCasePrimarySubscriberPatient.RefreshDataSourceAction = Nothing
        lupCasePrimarySubscriberPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCasePrimarySubscriberPatient.ShowEditButton = False
        lupCasePrimarySubscriberPatient.ShowInsertButton = False
        lupCasePrimarySubscriberPatient.Size = New System.Drawing.Size(312, 20)
        lupCasePrimarySubscriberPatient.StyleController = Me.LayoutControlCase
        lupCasePrimarySubscriberPatient.TabIndex = 1
        lupCasePrimaryInsurance.EnterMoveNextControl = True
        lupCasePrimaryInsurance.FriendlyName = ""
        lupCasePrimaryInsurance.Location = New System.Drawing.Point(193, 116)
        lupCasePrimaryInsurance.Name = "lupCasePrimaryInsurance"
        lupCasePrimaryInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        lupCasePrimaryInsurance.Properties.NullText = ""
        lupCasePrimaryInsurance.RefreshDataSourceAction = Nothing
        lupCasePrimaryInsurance.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCasePrimaryInsurance.ShowEditButton = False
        lupCasePrimaryInsurance.ShowInsertButton = False
        lupCasePrimaryInsurance.Size = New System.Drawing.Size(312, 20)
        lupCasePrimaryInsurance.StyleController = Me.LayoutControlCase
        lupCasePrimaryInsurance.TabIndex = 1
        cboCasePrimarySubscriberIs.EnterMoveNextControl = True
        cboCasePrimarySubscriberIs.Location = New System.Drawing.Point(666, 262)
        cboCasePrimarySubscriberIs.Name = "cboCasePrimarySubscriberIs"
        cboCasePrimarySubscriberIs.Properties.AllowMouseWheel = False
        cboCasePrimarySubscriberIs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCasePrimarySubscriberIs.Properties.Items.AddRange(New Object() {"Another Patient", "Guarantor"})
        cboCasePrimarySubscriberIs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboCasePrimarySubscriberIs.Size = New System.Drawing.Size(456, 20)
        cboCasePrimarySubscriberIs.StyleController = Me.LayoutControlCase
        cboCasePrimarySubscriberIs.TabIndex = 1
        cboCasePrimaryPlan.Location = New System.Drawing.Point(666, 188)
        cboCasePrimaryPlan.Name = "cboCasePrimaryPlan"
        cboCasePrimaryPlan.Properties.AllowMouseWheel = False
        cboCasePrimaryPlan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCasePrimaryPlan.Size = New System.Drawing.Size(456, 20)
        cboCasePrimaryPlan.StyleController = Me.LayoutControlCase
        cboCasePrimaryPlan.TabIndex = 1
        txtCasePrimaryClaimNumber.EnterMoveNextControl = True
        txtCasePrimaryClaimNumber.Location = New System.Drawing.Point(193, 188)
        txtCasePrimaryClaimNumber.Name = "txtCasePrimaryClaimNumber"
        txtCasePrimaryClaimNumber.Size = New System.Drawing.Size(312, 20)
        txtCasePrimaryClaimNumber.StyleController = Me.LayoutControlCase
        txtCasePrimaryClaimNumber.TabIndex = 1
        chkCasePrimaryAutoBill.EnterMoveNextControl = True
        chkCasePrimaryAutoBill.Location = New System.Drawing.Point(979, 116)
        chkCasePrimaryAutoBill.Name = "chkCasePrimaryAutoBill"
        chkCasePrimaryAutoBill.Properties.Caption = "Bill Automatically"
        chkCasePrimaryAutoBill.Size = New System.Drawing.Size(143, 20)
        chkCasePrimaryAutoBill.StyleController = Me.LayoutControlCase
        chkCasePrimaryAutoBill.TabIndex = 1
        cboCasePrimaryAcceptAssignment.EnterMoveNextControl = True
        cboCasePrimaryAcceptAssignment.Location = New System.Drawing.Point(666, 238)
        cboCasePrimaryAcceptAssignment.Name = "cboCasePrimaryAcceptAssignment"
        cboCasePrimaryAcceptAssignment.Properties.AllowMouseWheel = False
        cboCasePrimaryAcceptAssignment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCasePrimaryAcceptAssignment.Properties.Items.AddRange(New Object() {"A - Assignment Accepted", "B - Clinical Lab Services Only", "C - Not Assigned"})
        cboCasePrimaryAcceptAssignment.Size = New System.Drawing.Size(456, 20)
        cboCasePrimaryAcceptAssignment.StyleController = Me.LayoutControlCase
        cboCasePrimaryAcceptAssignment.TabIndex = 1
        lupCasePrimarySubscriberGuarantor.EnterMoveNextControl = True
        lupCasePrimarySubscriberGuarantor.FriendlyName = ""
        lupCasePrimarySubscriberGuarantor.Location = New System.Drawing.Point(666, 286)
        lupCasePrimarySubscriberGuarantor.Name = "lupCasePrimarySubscriberGuarantor"
        lupCasePrimarySubscriberGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        lupCasePrimarySubscriberGuarantor.Properties.NullText = ""
        lupCasePrimarySubscriberGuarantor.RefreshDataSourceAction = Nothing
        lupCasePrimarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCasePrimarySubscriberGuarantor.ShowEditButton = False
        lupCasePrimarySubscriberGuarantor.ShowInsertButton = False
        lupCasePrimarySubscriberGuarantor.Size = New System.Drawing.Size(456, 20)
        lupCasePrimarySubscriberGuarantor.StyleController = Me.LayoutControlCase
        lupCasePrimarySubscriberGuarantor.TabIndex = 1
        dtpCaseSecondaryExpiration.EditValue = Nothing
        dtpCaseSecondaryExpiration.EnterMoveNextControl = True
        dtpCaseSecondaryExpiration.Location = New System.Drawing.Point(648, 212)
        dtpCaseSecondaryExpiration.Name = "dtpCaseSecondaryExpiration"
        EditorButtonImageOptions3.Image = Global.Phoenix.My.Resources.Resources.calendar
        dtpCaseSecondaryExpiration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        dtpCaseSecondaryExpiration.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        dtpCaseSecondaryExpiration.Properties.MaskSettings.Set("useAdvancingCaret", True)
        dtpCaseSecondaryExpiration.Size = New System.Drawing.Size(474, 22)
        dtpCaseSecondaryExpiration.StyleController = Me.LayoutControlCase
        dtpCaseSecondaryExpiration.TabIndex = 1
        txtCaseSecondaryAuth.EnterMoveNextControl = True
        txtCaseSecondaryAuth.Location = New System.Drawing.Point(193, 238)
        txtCaseSecondaryAuth.Name = "txtCaseSecondaryAuth"
        txtCaseSecondaryAuth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        txtCaseSecondaryAuth.Size = New System.Drawing.Size(294, 20)
        txtCaseSecondaryAuth.StyleController = Me.LayoutControlCase
        txtCaseSecondaryAuth.TabIndex = 1
        txtCaseSecondaryGroupID.EnterMoveNextControl = True
        txtCaseSecondaryGroupID.Location = New System.Drawing.Point(193, 164)
        txtCaseSecondaryGroupID.Name = "txtCaseSecondaryGroupID"
        txtCaseSecondaryGroupID.Size = New System.Drawing.Size(294, 20)
        txtCaseSecondaryGroupID.StyleController = Me.LayoutControlCase
        txtCaseSecondaryGroupID.TabIndex = 1
        txtCaseSecondaryClaimNumber.EnterMoveNextControl = True
        txtCaseSecondaryClaimNumber.Location = New System.Drawing.Point(193, 188)
        txtCaseSecondaryClaimNumber.Name = "txtCaseSecondaryClaimNumber"
        txtCaseSecondaryClaimNumber.Size = New System.Drawing.Size(294, 20)
        txtCaseSecondaryClaimNumber.StyleController = Me.LayoutControlCase
        txtCaseSecondaryClaimNumber.TabIndex = 1
        dtpCaseSecondaryIssueDate.EditValue = Nothing
        dtpCaseSecondaryIssueDate.EnterMoveNextControl = True
        dtpCaseSecondaryIssueDate.Location = New System.Drawing.Point(193, 212)
        dtpCaseSecondaryIssueDate.Name = "dtpCaseSecondaryIssueDate"
        EditorButtonImageOptions4.Image = Global.Phoenix.My.Resources.Resources.calendar
        dtpCaseSecondaryIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        dtpCaseSecondaryIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        dtpCaseSecondaryIssueDate.Properties.MaskSettings.Set("useAdvancingCaret", True)
        dtpCaseSecondaryIssueDate.Size = New System.Drawing.Size(294, 22)
        dtpCaseSecondaryIssueDate.StyleController = Me.LayoutControlCase
        dtpCaseSecondaryIssueDate.TabIndex = 1
        lupCaseSecondaryInsType.EditValue = ""
        lupCaseSecondaryInsType.EnterMoveNextControl = True
        lupCaseSecondaryInsType.Location = New System.Drawing.Point(648, 140)
        lupCaseSecondaryInsType.Name = "lupCaseSecondaryInsType"
        lupCaseSecondaryInsType.Properties.AllowMouseWheel = False
        lupCaseSecondaryInsType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        lupCaseSecondaryInsType.Properties.NullText = ""
        lupCaseSecondaryInsType.Size = New System.Drawing.Size(116, 20)
        lupCaseSecondaryInsType.StyleController = Me.LayoutControlCase
        lupCaseSecondaryInsType.TabIndex = 1
        lupCaseSecondaryIns.EnterMoveNextControl = True
        lupCaseSecondaryIns.FriendlyName = ""
        lupCaseSecondaryIns.Location = New System.Drawing.Point(193, 116)
        lupCaseSecondaryIns.Name = "lupCaseSecondaryIns"
        lupCaseSecondaryIns.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        lupCaseSecondaryIns.Properties.NullText = ""
        lupCaseSecondaryIns.RefreshDataSourceAction = Nothing
        lupCaseSecondaryIns.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCaseSecondaryIns.ShowEditButton = False
        lupCaseSecondaryIns.ShowInsertButton = False
        lupCaseSecondaryIns.Size = New System.Drawing.Size(294, 20)
        lupCaseSecondaryIns.StyleController = Me.LayoutControlCase
        lupCaseSecondaryIns.TabIndex = 1
        cboCaseSecondarySubscriberRelationship.EnterMoveNextControl = True
        cboCaseSecondarySubscriberRelationship.Location = New System.Drawing.Point(193, 262)
        cboCaseSecondarySubscriberRelationship.Name = "cboCaseSecondarySubscriberRelationship"
        cboCaseSecondarySubscriberRelationship.Properties.AllowMouseWheel = False
        cboCaseSecondarySubscriberRelationship.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCaseSecondarySubscriberRelationship.Properties.Items.AddRange(New Object() {"18 Self", "01 Spouse", "19 Child", "20 Employee", "21 Unknown", "39 Organ Donor", "40 Cadaver Donor", "53 Life Partner", "G8 Other Relationship"})
        cboCaseSecondarySubscriberRelationship.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboCaseSecondarySubscriberRelationship.Size = New System.Drawing.Size(294, 20)
        cboCaseSecondarySubscriberRelationship.StyleController = Me.LayoutControlCase
        cboCaseSecondarySubscriberRelationship.TabIndex = 1
        lupCaseSecondarySubscriberGuarantor.EnterMoveNextControl = True
        lupCaseSecondarySubscriberGuarantor.FriendlyName = ""
        lupCaseSecondarySubscriberGuarantor.Location = New System.Drawing.Point(193, 286)
        lupCaseSecondarySubscriberGuarantor.Name = "lupCaseSecondarySubscriberGuarantor"
        lupCaseSecondarySubscriberGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        lupCaseSecondarySubscriberGuarantor.Properties.NullText = ""
        lupCaseSecondarySubscriberGuarantor.RefreshDataSourceAction = Nothing
        lupCaseSecondarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCaseSecondarySubscriberGuarantor.ShowEditButton = False
        lupCaseSecondarySubscriberGuarantor.ShowInsertButton = False
        lupCaseSecondarySubscriberGuarantor.Size = New System.Drawing.Size(294, 20)
        lupCaseSecondarySubscriberGuarantor.StyleController = Me.LayoutControlCase
        lupCaseSecondarySubscriberGuarantor.TabIndex = 1
        chkCaseSecondaryAutoBill.EnterMoveNextControl = True
        chkCaseSecondaryAutoBill.Location = New System.Drawing.Point(898, 116)
        chkCaseSecondaryAutoBill.Name = "chkCaseSecondaryAutoBill"
        chkCaseSecondaryAutoBill.Properties.Caption = "Bill Automatically (after Primary)"
        chkCaseSecondaryAutoBill.Size = New System.Drawing.Size(224, 20)
        chkCaseSecondaryAutoBill.StyleController = Me.LayoutControlCase
        chkCaseSecondaryAutoBill.TabIndex = 1
        cboCaseSecondaryPlan.Location = New System.Drawing.Point(648, 188)
        cboCaseSecondaryPlan.Name = "cboCaseSecondaryPlan"
        cboCaseSecondaryPlan.Properties.AllowMouseWheel = False
        cboCaseSecondaryPlan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCaseSecondaryPlan.Size = New System.Drawing.Size(474, 20)
        cboCaseSecondaryPlan.StyleController = Me.LayoutControlCase
        cboCaseSecondaryPlan.TabIndex = 1
        txtCaseSecondaryID.EnterMoveNextControl = True
        txtCaseSecondaryID.Location = New System.Drawing.Point(193, 140)
        txtCaseSecondaryID.Name = "txtCaseSecondaryID"
        txtCaseSecondaryID.Size = New System.Drawing.Size(294, 20)
        txtCaseSecondaryID.StyleController = Me.LayoutControlCase
        txtCaseSecondaryID.TabIndex = 1
        txtCaseSecondaryGroupName.EnterMoveNextControl = True
        txtCaseSecondaryGroupName.Location = New System.Drawing.Point(648, 164)
        txtCaseSecondaryGroupName.Name = "txtCaseSecondaryGroupName"
        txtCaseSecondaryGroupName.Size = New System.Drawing.Size(474, 20)
        txtCaseSecondaryGroupName.StyleController = Me.LayoutControlCase
        txtCaseSecondaryGroupName.TabIndex = 1
        cboCaseSecondaryAcceptAssignment.EnterMoveNextControl = True
        cboCaseSecondaryAcceptAssignment.Location = New System.Drawing.Point(648, 238)
        cboCaseSecondaryAcceptAssignment.Name = "cboCaseSecondaryAcceptAssignment"
        cboCaseSecondaryAcceptAssignment.Properties.AllowMouseWheel = False
        cboCaseSecondaryAcceptAssignment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCaseSecondaryAcceptAssignment.Properties.Items.AddRange(New Object() {"A - Assignment Accepted", "B - Clinical Lab Services Only", "C - Not Assigned"})
        cboCaseSecondaryAcceptAssignment.Size = New System.Drawing.Size(474, 20)
        cboCaseSecondaryAcceptAssignment.StyleController = Me.LayoutControlCase
        cboCaseSecondaryAcceptAssignment.TabIndex = 1
        cboCaseSecondarySubscriberIs.EnterMoveNextControl = True
        cboCaseSecondarySubscriberIs.Location = New System.Drawing.Point(648, 262)
        cboCaseSecondarySubscriberIs.Name = "cboCaseSecondarySubscriberIs"
        cboCaseSecondarySubscriberIs.Properties.AllowMouseWheel = False
        cboCaseSecondarySubscriberIs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCaseSecondarySubscriberIs.Properties.Items.AddRange(New Object() {"Another Patient", "Guarantor"})
        cboCaseSecondarySubscriberIs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboCaseSecondarySubscriberIs.Size = New System.Drawing.Size(474, 20)
        cboCaseSecondarySubscriberIs.StyleController = Me.LayoutControlCase
        cboCaseSecondarySubscriberIs.TabIndex = 1
        lupCaseSecondarySubscriberPatient.EnterMoveNextControl = True
        lupCaseSecondarySubscriberPatient.FriendlyName = ""
        lupCaseSecondarySubscriberPatient.Location = New System.Drawing.Point(648, 286)
        lupCaseSecondarySubscriberPatient.Name = "lupCaseSecondarySubscriberPatient"
        lupCaseSecondarySubscriberPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        lupCaseSecondarySubscriberPatient.Properties.NullText = ""
        lupCaseSecondarySubscriberPatient.RefreshDataSourceAction = Nothing
        lupCaseSecondarySubscriberPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCaseSecondarySubscriberPatient.ShowEditButton = False
        lupCaseSecondarySubscriberPatient.ShowInsertButton = False
        lupCaseSecondarySubscriberPatient.Size = New System.Drawing.Size(474, 20)
        lupCaseSecondarySubscriberPatient.StyleController = Me.LayoutControlCase
        lupCaseSecondarySubscriberPatient.TabIndex = 1
        lupCaseMSPReason.EditValue = ""
        lupCaseMSPReason.EnterMoveNextControl = True
        lupCaseMSPReason.Location = New System.Drawing.Point(925, 140)
        lupCaseMSPReason.Name = "lupCaseMSPReason"
        lupCaseMSPReason.Properties.AllowMouseWheel = False
        lupCaseMSPReason.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        lupCaseMSPReason.Properties.NullText = ""
        lupCaseMSPReason.Size = New System.Drawing.Size(197, 20)
        lupCaseMSPReason.StyleController = Me.LayoutControlCase
        lupCaseMSPReason.TabIndex = 1
        lupCaseTertiaryIns.EnterMoveNextControl = True
        lupCaseTertiaryIns.FriendlyName = ""
        lupCaseTertiaryIns.Location = New System.Drawing.Point(193, 116)
        lupCaseTertiaryIns.Name = "lupCaseTertiaryIns"
        lupCaseTertiaryIns.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        lupCaseTertiaryIns.Properties.NullText = ""
        lupCaseTertiaryIns.RefreshDataSourceAction = Nothing
        lupCaseTertiaryIns.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCaseTertiaryIns.ShowEditButton = False
        lupCaseTertiaryIns.ShowInsertButton = False
        lupCaseTertiaryIns.Size = New System.Drawing.Size(290, 20)
        lupCaseTertiaryIns.StyleController = Me.LayoutControlCase
        lupCaseTertiaryIns.TabIndex = 7
        txtCaseTertiaryID.EnterMoveNextControl = True
        txtCaseTertiaryID.Location = New System.Drawing.Point(193, 140)
        txtCaseTertiaryID.Name = "txtCaseTertiaryID"
        txtCaseTertiaryID.Size = New System.Drawing.Size(290, 20)
        txtCaseTertiaryID.StyleController = Me.LayoutControlCase
        txtCaseTertiaryID.TabIndex = 9
        chkCaseTertiaryAutoBill.EnterMoveNextControl = True
        chkCaseTertiaryAutoBill.Location = New System.Drawing.Point(911, 116)
        chkCaseTertiaryAutoBill.Name = "chkCaseTertiaryAutoBill"
        chkCaseTertiaryAutoBill.Properties.Caption = "Bill Automatically (after Secondary)"
        chkCaseTertiaryAutoBill.Size = New System.Drawing.Size(211, 20)
        chkCaseTertiaryAutoBill.StyleController = Me.LayoutControlCase
        chkCaseTertiaryAutoBill.TabIndex = 8
        txtCaseTertiaryGroupID.EnterMoveNextControl = True
        txtCaseTertiaryGroupID.Location = New System.Drawing.Point(193, 164)
        txtCaseTertiaryGroupID.Name = "txtCaseTertiaryGroupID"
        txtCaseTertiaryGroupID.Size = New System.Drawing.Size(290, 20)
        txtCaseTertiaryGroupID.StyleController = Me.LayoutControlCase
        txtCaseTertiaryGroupID.TabIndex = 11
        dtpCaseTertiaryExpiration.EditValue = Nothing
        dtpCaseTertiaryExpiration.EnterMoveNextControl = True
        dtpCaseTertiaryExpiration.Location = New System.Drawing.Point(644, 212)
        dtpCaseTertiaryExpiration.Name = "dtpCaseTertiaryExpiration"
        EditorButtonImageOptions5.Image = Global.Phoenix.My.Resources.Resources.calendar
        dtpCaseTertiaryExpiration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        dtpCaseTertiaryExpiration.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        dtpCaseTertiaryExpiration.Properties.MaskSettings.Set("mask", "d")
        dtpCaseTertiaryExpiration.Properties.MaskSettings.Set("useAdvancingCaret", True)
        dtpCaseTertiaryExpiration.Size = New System.Drawing.Size(478, 22)
        dtpCaseTertiaryExpiration.StyleController = Me.LayoutControlCase
        dtpCaseTertiaryExpiration.TabIndex = 16
        txtCaseTertiaryAuth.EnterMoveNextControl = True
        txtCaseTertiaryAuth.Location = New System.Drawing.Point(193, 238)
        txtCaseTertiaryAuth.Name = "txtCaseTertiaryAuth"
        txtCaseTertiaryAuth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        txtCaseTertiaryAuth.Size = New System.Drawing.Size(290, 20)
        txtCaseTertiaryAuth.StyleController = Me.LayoutControlCase
        txtCaseTertiaryAuth.TabIndex = 17
        dtpCaseTertiaryIssueDate.EditValue = Nothing
        dtpCaseTertiaryIssueDate.EnterMoveNextControl = True
        dtpCaseTertiaryIssueDate.Location = New System.Drawing.Point(193, 212)
        dtpCaseTertiaryIssueDate.Name = "dtpCaseTertiaryIssueDate"
        EditorButtonImageOptions6.Image = Global.Phoenix.My.Resources.Resources.calendar
        dtpCaseTertiaryIssueDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        dtpCaseTertiaryIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        dtpCaseTertiaryIssueDate.Properties.MaskSettings.Set("mask", "d")
        dtpCaseTertiaryIssueDate.Properties.MaskSettings.Set("useAdvancingCaret", True)
        dtpCaseTertiaryIssueDate.Size = New System.Drawing.Size(290, 22)
        dtpCaseTertiaryIssueDate.StyleController = Me.LayoutControlCase
        dtpCaseTertiaryIssueDate.TabIndex = 15
        lupCaseTertiarySubscriberGuarantor.EnterMoveNextControl = True
        lupCaseTertiarySubscriberGuarantor.FriendlyName = ""
        lupCaseTertiarySubscriberGuarantor.Location = New System.Drawing.Point(193, 286)
        lupCaseTertiarySubscriberGuarantor.Name = "lupCaseTertiarySubscriberGuarantor"
        lupCaseTertiarySubscriberGuarantor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        lupCaseTertiarySubscriberGuarantor.Properties.NullText = ""
        lupCaseTertiarySubscriberGuarantor.RefreshDataSourceAction = Nothing
        lupCaseTertiarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCaseTertiarySubscriberGuarantor.ShowEditButton = False
        lupCaseTertiarySubscriberGuarantor.ShowInsertButton = False
        lupCaseTertiarySubscriberGuarantor.Size = New System.Drawing.Size(290, 20)
        lupCaseTertiarySubscriberGuarantor.StyleController = Me.LayoutControlCase
        lupCaseTertiarySubscriberGuarantor.TabIndex = 21
        txtCaseTertiaryClaimNumber.EnterMoveNextControl = True
        txtCaseTertiaryClaimNumber.Location = New System.Drawing.Point(193, 188)
        txtCaseTertiaryClaimNumber.Name = "txtCaseTertiaryClaimNumber"
        txtCaseTertiaryClaimNumber.Size = New System.Drawing.Size(290, 20)
        txtCaseTertiaryClaimNumber.StyleController = Me.LayoutControlCase
        txtCaseTertiaryClaimNumber.TabIndex = 13
        cboCaseTertiaryPlan.Location = New System.Drawing.Point(644, 188)
        cboCaseTertiaryPlan.Name = "cboCaseTertiaryPlan"
        cboCaseTertiaryPlan.Properties.AllowMouseWheel = False
        cboCaseTertiaryPlan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCaseTertiaryPlan.Size = New System.Drawing.Size(478, 20)
        cboCaseTertiaryPlan.StyleController = Me.LayoutControlCase
        cboCaseTertiaryPlan.TabIndex = 14
        cboCaseTertiaryAcceptAssignment.EnterMoveNextControl = True
        cboCaseTertiaryAcceptAssignment.Location = New System.Drawing.Point(644, 238)
        cboCaseTertiaryAcceptAssignment.Name = "cboCaseTertiaryAcceptAssignment"
        cboCaseTertiaryAcceptAssignment.Properties.AllowMouseWheel = False
        cboCaseTertiaryAcceptAssignment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCaseTertiaryAcceptAssignment.Properties.Items.AddRange(New Object() {"A - Assignment Accepted", "B - Clinical Lab Services Only", "C - Not Assigned"})
        cboCaseTertiaryAcceptAssignment.Size = New System.Drawing.Size(478, 20)
        cboCaseTertiaryAcceptAssignment.StyleController = Me.LayoutControlCase
        cboCaseTertiaryAcceptAssignment.TabIndex = 18
        cboCaseTertiarySubscriberIs.EnterMoveNextControl = True
        cboCaseTertiarySubscriberIs.Location = New System.Drawing.Point(644, 262)
        cboCaseTertiarySubscriberIs.Name = "cboCaseTertiarySubscriberIs"
        cboCaseTertiarySubscriberIs.Properties.AllowMouseWheel = False
        cboCaseTertiarySubscriberIs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        cboCaseTertiarySubscriberIs.Properties.Items.AddRange(New Object() {"Another Patient", "Guarantor"})
    End Sub

End Class
