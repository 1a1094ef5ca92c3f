Partial Class frmCase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.cboCaseTertiarySubscriberIs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseTertiarySubscriberIs.Size = New System.Drawing.Size(478, 20)
        Me.cboCaseTertiarySubscriberIs.StyleController = Me.LayoutControlCase
        Me.cboCaseTertiarySubscriberIs.TabIndex = 20
        Me.cboCaseTertiarySubscriberRelationship.EnterMoveNextControl = True
        Me.cboCaseTertiarySubscriberRelationship.Location = New System.Drawing.Point(193, 262)
        Me.cboCaseTertiarySubscriberRelationship.Name = "cboCaseTertiarySubscriberRelationship"
        Me.cboCaseTertiarySubscriberRelationship.Properties.AllowMouseWheel = False
        Me.cboCaseTertiarySubscriberRelationship.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaseTertiarySubscriberRelationship.Properties.Items.AddRange(New Object() {"18 Self", "01 Spouse", "19 Child", "20 Employee", "21 Unknown", "39 Organ Donor", "40 Cadaver Donor", "53 Life Partner", "G8 Other Relationship"})
        Me.cboCaseTertiarySubscriberRelationship.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCaseTertiarySubscriberRelationship.Size = New System.Drawing.Size(290, 20)
        Me.cboCaseTertiarySubscriberRelationship.StyleController = Me.LayoutControlCase
        Me.cboCaseTertiarySubscriberRelationship.TabIndex = 19
        Me.lupCaseTertiarySubscriberPatient.EnterMoveNextControl = True
        Me.lupCaseTertiarySubscriberPatient.FriendlyName = ""
        Me.lupCaseTertiarySubscriberPatient.Location = New System.Drawing.Point(644, 286)
        Me.lupCaseTertiarySubscriberPatient.Name = "lupCaseTertiarySubscriberPatient"
        Me.lupCaseTertiarySubscriberPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCaseTertiarySubscriberPatient.Properties.NullText = ""
        Me.lupCaseTertiarySubscriberPatient.RefreshDataSourceAction = Nothing
        Me.lupCaseTertiarySubscriberPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseTertiarySubscriberPatient.ShowEditButton = False
        Me.lupCaseTertiarySubscriberPatient.ShowInsertButton = False
        Me.lupCaseTertiarySubscriberPatient.Size = New System.Drawing.Size(478, 20)
        Me.lupCaseTertiarySubscriberPatient.StyleController = Me.LayoutControlCase
        Me.lupCaseTertiarySubscriberPatient.TabIndex = 22
        Me.lupCaseTertiaryInsType.EditValue = ""
        Me.lupCaseTertiaryInsType.EnterMoveNextControl = True
        Me.lupCaseTertiaryInsType.Location = New System.Drawing.Point(644, 140)
        Me.lupCaseTertiaryInsType.Name = "lupCaseTertiaryInsType"
        Me.lupCaseTertiaryInsType.Properties.AllowMouseWheel = False
        Me.lupCaseTertiaryInsType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCaseTertiaryInsType.Properties.NullText = ""
        Me.lupCaseTertiaryInsType.Size = New System.Drawing.Size(478, 20)
        Me.lupCaseTertiaryInsType.StyleController = Me.LayoutControlCase
        Me.lupCaseTertiaryInsType.TabIndex = 10
        Me.txtCaseTertiaryGroupName.EnterMoveNextControl = True
        Me.txtCaseTertiaryGroupName.Location = New System.Drawing.Point(644, 164)
        Me.txtCaseTertiaryGroupName.Name = "txtCaseTertiaryGroupName"
        Me.txtCaseTertiaryGroupName.Size = New System.Drawing.Size(478, 20)
        Me.txtCaseTertiaryGroupName.StyleController = Me.LayoutControlCase
        Me.txtCaseTertiaryGroupName.TabIndex = 12
        Me.lupArStatusCode.EnterMoveNextControl = True
        Me.lupArStatusCode.FriendlyName = ""
        Me.lupArStatusCode.Location = New System.Drawing.Point(689, 762)
        Me.lupArStatusCode.Name = "lupArStatusCode"
        Me.lupArStatusCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupArStatusCode.Properties.NullText = ""
        Me.lupArStatusCode.RefreshDataSourceAction = Nothing
        Me.lupArStatusCode.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupArStatusCode.ShowEditButton = False
        Me.lupArStatusCode.ShowInsertButton = False
        Me.lupArStatusCode.Size = New System.Drawing.Size(433, 20)
        Me.lupArStatusCode.StyleController = Me.LayoutControlCase
        Me.lupArStatusCode.TabIndex = 37
        Me.ckAutoBill.EnterMoveNextControl = True
        Me.ckAutoBill.Location = New System.Drawing.Point(1004, 20)
        Me.ckAutoBill.Name = "ckAutoBill"
        Me.ckAutoBill.Properties.Caption = "Bill Patient"
        Me.ckAutoBill.Size = New System.Drawing.Size(118, 20)
        Me.ckAutoBill.StyleController = Me.LayoutControlCase
        Me.ckAutoBill.TabIndex = 3
        '
        'flxDxCodes
        '
        Me.flxDxCodes.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxDxCodes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.flxDxCodes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxDxCodes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDxUID, Me.colDxCode, Me.colDxLookup, Me.colDxDescription, Me.colDxOnsetDate, Me.colDxExpiration})
        Me.flxDxCodes.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxDxCodes.DefaultCellStyle = DataGridViewCellStyle2
        Me.flxDxCodes.Location = New System.Drawing.Point(48, 390)
        Me.flxDxCodes.Name = "flxDxCodes"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxDxCodes.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.flxDxCodes.RowHeadersVisible = False
        Me.flxDxCodes.RowHeadersWidth = 20
        Me.flxDxCodes.Size = New System.Drawing.Size(1062, 166)
        Me.flxDxCodes.TabIndex = 1
        '
        'colDxUID
        '
        Me.colDxUID.HeaderText = "UID"
        Me.colDxUID.Name = "colDxUID"
        Me.colDxUID.Visible = False
        '
        'colDxCode
        '
        Me.colDxCode.HeaderText = "Code"
        Me.colDxCode.Name = "colDxCode"
        Me.colDxCode.Width = 80
        '
        'colDxLookup
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.NullValue = "..."
        Me.colDxLookup.DefaultCellStyle = DataGridViewCellStyle4
        Me.colDxLookup.HeaderText = "..."
        Me.colDxLookup.Name = "colDxLookup"
        Me.colDxLookup.Width = 30
        '
        'colDxDescription
        '
        Me.colDxDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDxDescription.HeaderText = "Description"
        Me.colDxDescription.Name = "colDxDescription"
        Me.colDxDescription.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDxDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDxOnsetDate
        '
        Me.colDxOnsetDate.HeaderText = "Onset"
        Me.colDxOnsetDate.Name = "colDxOnsetDate"
        Me.colDxOnsetDate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDxOnsetDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDxOnsetDate.Width = 70
        '
        'colDxExpiration
        '
        Me.colDxExpiration.HeaderText = "Expiration"
        Me.colDxExpiration.Name = "colDxExpiration"
        Me.colDxExpiration.Width = 70
        '
        'flxCaseClaimDates
        '
        Me.flxCaseClaimDates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxCaseClaimDates.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDateUID, Me.colDateType, Me.colDateQualifiers, Me.colDateFrom, Me.colDateFromLookup, Me.colDateTo, Me.colDateToLookup, Me.colDateDelete})
        Me.flxCaseClaimDates.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxCaseClaimDates.Location = New System.Drawing.Point(48, 390)
        Me.flxCaseClaimDates.Name = "flxCaseClaimDates"
        Me.flxCaseClaimDates.RowHeadersVisible = False
        Me.flxCaseClaimDates.Size = New System.Drawing.Size(1062, 166)
        Me.flxCaseClaimDates.TabIndex = 1
        '
        'colDateUID
        '
        Me.colDateUID.HeaderText = "UID"
        Me.colDateUID.Name = "colDateUID"
        Me.colDateUID.Visible = False
        '
        'colDateType
        '
        Me.colDateType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDateType.HeaderText = "Type of Date"
        Me.colDateType.Name = "colDateType"
        '
        'colDateQualifiers
        '
        Me.colDateQualifiers.HeaderText = "Qualifier"
        Me.colDateQualifiers.Name = "colDateQualifiers"
        Me.colDateQualifiers.ReadOnly = True
        '
        'colDateFrom
        '
        Me.colDateFrom.HeaderText = "Date From"
        Me.colDateFrom.Name = "colDateFrom"
        '
        'colDateFromLookup
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.NullValue = "..."
        Me.colDateFromLookup.DefaultCellStyle = DataGridViewCellStyle5
        Me.colDateFromLookup.HeaderText = "..."
        Me.colDateFromLookup.Name = "colDateFromLookup"
        Me.colDateFromLookup.UseColumnTextForButtonValue = True
        Me.colDateFromLookup.Width = 25
        '
        'colDateTo
        '
        Me.colDateTo.HeaderText = "Date To"
        Me.colDateTo.Name = "colDateTo"
        '
        'colDateToLookup
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.NullValue = "..."
        Me.colDateToLookup.DefaultCellStyle = DataGridViewCellStyle6
        Me.colDateToLookup.HeaderText = "..."
        Me.colDateToLookup.Name = "colDateToLookup"
        Me.colDateToLookup.UseColumnTextForButtonValue = True
        Me.colDateToLookup.Width = 25
        '
        'colDateDelete
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = "Delete"
        Me.colDateDelete.DefaultCellStyle = DataGridViewCellStyle7
        Me.colDateDelete.HeaderText = "Delete"
        Me.colDateDelete.Name = "colDateDelete"
        Me.colDateDelete.UseColumnTextForButtonValue = True
        Me.colDateDelete.Width = 50
        '
        'splitAuths
        '
        Me.splitAuths.Location = New System.Drawing.Point(48, 390)
        Me.splitAuths.Name = "splitAuths"
        '
        'splitAuths.Panel1
        '
        Me.splitAuths.Panel1.Controls.Add(Me.flxAuth)
        '
        'splitAuths.Panel2
        '
        Me.splitAuths.Panel2.Controls.Add(Me.LayoutControlAuthDetails)
        Me.splitAuths.Panel2Collapsed = True
        Me.splitAuths.Size = New System.Drawing.Size(1062, 166)
        Me.splitAuths.SplitterDistance = 242
        Me.splitAuths.TabIndex = 23
        '
        'flxAuth
        '
        Me.flxAuth.AllowUserToAddRows = False
        Me.flxAuth.AllowUserToDeleteRows = False
        Me.flxAuth.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxAuth.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAuthUID, Me.colAuthNum, Me.colAuthIns, Me.colAuthNotes, Me.colAuthExpires, Me.colAuthVisitsAllowed, Me.colAuthAllowedAmount, Me.colAuthVisitsUsed, Me.colAuthApptsUsed, Me.colAuthBillingsUsed})
        Me.flxAuth.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxAuth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAuth.Location = New System.Drawing.Point(0, 0)
        Me.flxAuth.Name = "flxAuth"
        Me.flxAuth.ReadOnly = True
        Me.flxAuth.RowHeadersVisible = False
        Me.flxAuth.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxAuth.Size = New System.Drawing.Size(1062, 166)
        Me.flxAuth.TabIndex = 1
        '
        'colAuthUID
        '
        Me.colAuthUID.HeaderText = "UID"
        Me.colAuthUID.Name = "colAuthUID"
        Me.colAuthUID.ReadOnly = True
        Me.colAuthUID.Visible = False
        '
        'colAuthNum
        '
        Me.colAuthNum.HeaderText = "Auth \ Referral"
        Me.colAuthNum.Name = "colAuthNum"
        Me.colAuthNum.ReadOnly = True
        Me.colAuthNum.Width = 150
        '
        'colAuthIns
        '
        Me.colAuthIns.HeaderText = "Insurance"
        Me.colAuthIns.Name = "colAuthIns"
        Me.colAuthIns.ReadOnly = True
        Me.colAuthIns.Width = 70
        '
        'colAuthNotes
        '
        Me.colAuthNotes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAuthNotes.HeaderText = "Notes"
        Me.colAuthNotes.Name = "colAuthNotes"
        Me.colAuthNotes.ReadOnly = True
        '
        'colAuthExpires
        '
        Me.colAuthExpires.HeaderText = "Expires"
        Me.colAuthExpires.Name = "colAuthExpires"
        Me.colAuthExpires.ReadOnly = True
        Me.colAuthExpires.Width = 60
        '
        'colAuthVisitsAllowed
        '
        Me.colAuthVisitsAllowed.HeaderText = "Visits Allowed"
        Me.colAuthVisitsAllowed.Name = "colAuthVisitsAllowed"
        Me.colAuthVisitsAllowed.ReadOnly = True
        Me.colAuthVisitsAllowed.Width = 50
        '
        'colAuthAllowedAmount
        '
        Me.colAuthAllowedAmount.HeaderText = "Allowed $"
        Me.colAuthAllowedAmount.Name = "colAuthAllowedAmount"
        Me.colAuthAllowedAmount.ReadOnly = True
        Me.colAuthAllowedAmount.Width = 50
        '
        'colAuthVisitsUsed
        '
        Me.colAuthVisitsUsed.HeaderText = "Notes Used"
        Me.colAuthVisitsUsed.Name = "colAuthVisitsUsed"
        Me.colAuthVisitsUsed.ReadOnly = True
        Me.colAuthVisitsUsed.Width = 50
        '
        'colAuthApptsUsed
        '
        Me.colAuthApptsUsed.HeaderText = "Appts Used"
        Me.colAuthApptsUsed.Name = "colAuthApptsUsed"
        Me.colAuthApptsUsed.ReadOnly = True
        Me.colAuthApptsUsed.Width = 50
        '
        'colAuthBillingsUsed
        '
        Me.colAuthBillingsUsed.HeaderText = "Billings Used"
        Me.colAuthBillingsUsed.Name = "colAuthBillingsUsed"
        Me.colAuthBillingsUsed.ReadOnly = True
        Me.colAuthBillingsUsed.Width = 50
        '
        'LayoutControlAuthDetails
        '
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthNumber)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthNote)
        Me.LayoutControlAuthDetails.Controls.Add(Me.dtpAuthExpires)
        Me.LayoutControlAuthDetails.Controls.Add(Me.udAuthVisitsAllowed)
        Me.LayoutControlAuthDetails.Controls.Add(Me.cboAuthInsurance)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthAllowedAmount)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthAmountUsed)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthAmountRemaining)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthVisitsUsed)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthVisitsRemaining)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthBillingsUsed)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthBillingsRemaining)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthApptsRemaining)
        Me.LayoutControlAuthDetails.Controls.Add(Me.txtAuthApptsUsed)
        Me.LayoutControlAuthDetails.Controls.Add(Me.cmdAuthCancel)
        Me.LayoutControlAuthDetails.Controls.Add(Me.cmdAuthOK)
        Me.LayoutControlAuthDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlAuthDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlAuthDetails.Name = "LayoutControlAuthDetails"
        Me.LayoutControlAuthDetails.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1329, 173, 650, 400))
        Me.LayoutControlAuthDetails.Root = Me.Root
        Me.LayoutControlAuthDetails.Size = New System.Drawing.Size(96, 100)
        Me.LayoutControlAuthDetails.TabIndex = 0
        Me.LayoutControlAuthDetails.Text = "LayoutControl1"
        '
        'txtAuthNumber
        '
        Me.txtAuthNumber.Location = New System.Drawing.Point(134, 12)
        Me.txtAuthNumber.Name = "txtAuthNumber"
        Me.txtAuthNumber.Size = New System.Drawing.Size(226, 20)
        Me.txtAuthNumber.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthNumber.TabIndex = 4
        '
        'txtAuthNote
        '
        Me.txtAuthNote.Location = New System.Drawing.Point(134, 36)
        Me.txtAuthNote.Name = "txtAuthNote"
        Me.txtAuthNote.Size = New System.Drawing.Size(226, 20)
        Me.txtAuthNote.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthNote.TabIndex = 5
        '
        'dtpAuthExpires
        '
        Me.dtpAuthExpires.EditValue = Nothing
        Me.dtpAuthExpires.Location = New System.Drawing.Point(486, 36)
        Me.dtpAuthExpires.Name = "dtpAuthExpires"
        Me.dtpAuthExpires.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpAuthExpires.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpAuthExpires.Size = New System.Drawing.Size(226, 20)
        Me.dtpAuthExpires.StyleController = Me.LayoutControlAuthDetails
        Me.dtpAuthExpires.TabIndex = 6
        '
        'udAuthVisitsAllowed
        '
        Me.udAuthVisitsAllowed.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udAuthVisitsAllowed.Location = New System.Drawing.Point(134, 60)
        Me.udAuthVisitsAllowed.Name = "udAuthVisitsAllowed"
        Me.udAuthVisitsAllowed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udAuthVisitsAllowed.Properties.IsFloatValue = False
        Me.udAuthVisitsAllowed.Properties.MaskSettings.Set("mask", "N00")
        Me.udAuthVisitsAllowed.Properties.UseMaskAsDisplayFormat = True
        Me.udAuthVisitsAllowed.Size = New System.Drawing.Size(226, 20)
        Me.udAuthVisitsAllowed.StyleController = Me.LayoutControlAuthDetails
        Me.udAuthVisitsAllowed.TabIndex = 7
        '
        'cboAuthInsurance
        '
        Me.cboAuthInsurance.Location = New System.Drawing.Point(486, 12)
        Me.cboAuthInsurance.Name = "cboAuthInsurance"
        Me.cboAuthInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAuthInsurance.Properties.Items.AddRange(New Object() {"Primary", "Secondary", "Tertiary"})
        Me.cboAuthInsurance.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAuthInsurance.Size = New System.Drawing.Size(226, 20)
        Me.cboAuthInsurance.StyleController = Me.LayoutControlAuthDetails
        Me.cboAuthInsurance.TabIndex = 15
        '
        'txtAuthAllowedAmount
        '
        Me.txtAuthAllowedAmount.Location = New System.Drawing.Point(486, 60)
        Me.txtAuthAllowedAmount.Name = "txtAuthAllowedAmount"
        Me.txtAuthAllowedAmount.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtAuthAllowedAmount.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtAuthAllowedAmount.Properties.MaskSettings.Set("hideInsignificantZeros", False)
        Me.txtAuthAllowedAmount.Properties.MaskSettings.Set("autoHideDecimalSeparator", False)
        Me.txtAuthAllowedAmount.Size = New System.Drawing.Size(226, 20)
        Me.txtAuthAllowedAmount.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthAllowedAmount.TabIndex = 19
        '
        'txtAuthAmountUsed
        '
        Me.txtAuthAmountUsed.Enabled = False
        Me.txtAuthAmountUsed.Location = New System.Drawing.Point(662, 84)
        Me.txtAuthAmountUsed.Name = "txtAuthAmountUsed"
        Me.txtAuthAmountUsed.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthAmountUsed.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthAmountUsed.TabIndex = 25
        '
        'txtAuthAmountRemaining
        '
        Me.txtAuthAmountRemaining.Enabled = False
        Me.txtAuthAmountRemaining.Location = New System.Drawing.Point(662, 108)
        Me.txtAuthAmountRemaining.Name = "txtAuthAmountRemaining"
        Me.txtAuthAmountRemaining.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthAmountRemaining.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthAmountRemaining.TabIndex = 29
        '
        'txtAuthVisitsUsed
        '
        Me.txtAuthVisitsUsed.Enabled = False
        Me.txtAuthVisitsUsed.Location = New System.Drawing.Point(310, 84)
        Me.txtAuthVisitsUsed.Name = "txtAuthVisitsUsed"
        Me.txtAuthVisitsUsed.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthVisitsUsed.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthVisitsUsed.TabIndex = 30
        '
        'txtAuthVisitsRemaining
        '
        Me.txtAuthVisitsRemaining.Enabled = False
        Me.txtAuthVisitsRemaining.Location = New System.Drawing.Point(310, 108)
        Me.txtAuthVisitsRemaining.Name = "txtAuthVisitsRemaining"
        Me.txtAuthVisitsRemaining.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthVisitsRemaining.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthVisitsRemaining.TabIndex = 31
        '
        'txtAuthBillingsUsed
        '
        Me.txtAuthBillingsUsed.Enabled = False
        Me.txtAuthBillingsUsed.Location = New System.Drawing.Point(486, 84)
        Me.txtAuthBillingsUsed.Name = "txtAuthBillingsUsed"
        Me.txtAuthBillingsUsed.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthBillingsUsed.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthBillingsUsed.TabIndex = 32
        '
        'txtAuthBillingsRemaining
        '
        Me.txtAuthBillingsRemaining.Enabled = False
        Me.txtAuthBillingsRemaining.Location = New System.Drawing.Point(486, 108)
        Me.txtAuthBillingsRemaining.Name = "txtAuthBillingsRemaining"
        Me.txtAuthBillingsRemaining.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthBillingsRemaining.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthBillingsRemaining.TabIndex = 33
        '
        'txtAuthApptsRemaining
        '
        Me.txtAuthApptsRemaining.Enabled = False
        Me.txtAuthApptsRemaining.Location = New System.Drawing.Point(134, 108)
        Me.txtAuthApptsRemaining.Name = "txtAuthApptsRemaining"
        Me.txtAuthApptsRemaining.Size = New System.Drawing.Size(50, 20)
        Me.txtAuthApptsRemaining.StyleController = Me.LayoutControlAuthDetails
        Me.txtAuthApptsRemaining.TabIndex = 34
        '
        'txtAuthApptsUsed
        '
        Me.txtAuthApptsUsed.Enabled = False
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
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciAuthNumber, Me.lciAuthNote, Me.lciAuthInsurance, Me.lciAuthExpires, Me.lciAuthAllowedAmount, Me.lciVisitsAllowed, Me.lciAuthVisitsUsed, Me.lciAuthVisitsRemaining, Me.lciAuthApptsRemaining, Me.lciAuthApptsUsed, Me.lciAuthBillingsUsed, Me.lciAuthBillingsRemaining, Me.lciAuthAmountUsed, Me.lciAuthAmountRemaining, Me.lciAuthCancel, Me.lciAuthOK})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(724, 166)
        Me.Root.TextVisible = False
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
        Me.lciAuthCancel.TextVisible = False
        '
        'lciAuthOK
        '
        Me.lciAuthOK.Control = Me.cmdAuthOK
        Me.lciAuthOK.Location = New System.Drawing.Point(352, 120)
        Me.lciAuthOK.Name = "lciAuthOK"
        Me.lciAuthOK.Size = New System.Drawing.Size(352, 26)
        Me.lciAuthOK.TextVisible = False
        '
        'lupCaseAttorney
        '
        Me.lupCaseAttorney.EnterMoveNextControl = True
        Me.lupCaseAttorney.FriendlyName = "Attorney"
        Me.lupCaseAttorney.Location = New System.Drawing.Point(689, 738)
        Me.lupCaseAttorney.Name = "lupCaseAttorney"
        Me.lupCaseAttorney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCaseAttorney.Properties.NullText = ""
        Me.lupCaseAttorney.RefreshDataSourceAction = Nothing
        Me.lupCaseAttorney.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseAttorney.ShowEditButton = False
        Me.lupCaseAttorney.ShowInsertButton = False
        Me.lupCaseAttorney.Size = New System.Drawing.Size(433, 20)
        Me.lupCaseAttorney.StyleController = Me.LayoutControlCase
        Me.lupCaseAttorney.TabIndex = 35
        '
        'lupCaseReferringProvider
        '
        Me.lupCaseReferringProvider.EnterMoveNextControl = True
        Me.lupCaseReferringProvider.FriendlyName = "Referring Provider"
        Me.lupCaseReferringProvider.Location = New System.Drawing.Point(193, 666)
        Me.lupCaseReferringProvider.Name = "lupCaseReferringProvider"
        Me.lupCaseReferringProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCaseReferringProvider.Properties.NullText = ""
        Me.lupCaseReferringProvider.RefreshDataSourceAction = Nothing
        Me.lupCaseReferringProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseReferringProvider.ShowEditButton = False
        Me.lupCaseReferringProvider.ShowInsertButton = False
        Me.lupCaseReferringProvider.Size = New System.Drawing.Size(335, 20)
        Me.lupCaseReferringProvider.StyleController = Me.LayoutControlCase
        Me.lupCaseReferringProvider.TabIndex = 28
        '
        'lupCaseSupervisingProvider
        '
        Me.lupCaseSupervisingProvider.EnterMoveNextControl = True
        Me.lupCaseSupervisingProvider.FriendlyName = "Supervising Provider"
        Me.lupCaseSupervisingProvider.Location = New System.Drawing.Point(689, 666)
        Me.lupCaseSupervisingProvider.Name = "lupCaseSupervisingProvider"
        Me.lupCaseSupervisingProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCaseSupervisingProvider.Properties.NullText = ""
        Me.lupCaseSupervisingProvider.RefreshDataSourceAction = Nothing
        Me.lupCaseSupervisingProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseSupervisingProvider.ShowEditButton = False
        Me.lupCaseSupervisingProvider.ShowInsertButton = False
        Me.lupCaseSupervisingProvider.Size = New System.Drawing.Size(433, 20)
        Me.lupCaseSupervisingProvider.StyleController = Me.LayoutControlCase
        Me.lupCaseSupervisingProvider.TabIndex = 29
        '
        'lupCasePCP
        '
        Me.lupCasePCP.EnterMoveNextControl = True
        Me.lupCasePCP.FriendlyName = "Primary Care Provider"
        Me.lupCasePCP.Location = New System.Drawing.Point(193, 690)
        Me.lupCasePCP.Name = "lupCasePCP"
        Me.lupCasePCP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCasePCP.Properties.NullText = ""
        Me.lupCasePCP.RefreshDataSourceAction = Nothing
        Me.lupCasePCP.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCasePCP.ShowEditButton = False
        Me.lupCasePCP.ShowInsertButton = False
        Me.lupCasePCP.Size = New System.Drawing.Size(335, 20)
        Me.lupCasePCP.StyleController = Me.LayoutControlCase
        Me.lupCasePCP.TabIndex = 30
        '
        'lupCaseoperatingProvider
        '
        Me.lupCaseoperatingProvider.EnterMoveNextControl = True
        Me.lupCaseoperatingProvider.FriendlyName = "Operating Provider"
        Me.lupCaseoperatingProvider.Location = New System.Drawing.Point(689, 690)
        Me.lupCaseoperatingProvider.Name = "lupCaseoperatingProvider"
        Me.lupCaseoperatingProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCaseoperatingProvider.Properties.NullText = ""
        Me.lupCaseoperatingProvider.RefreshDataSourceAction = Nothing
        Me.lupCaseoperatingProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseoperatingProvider.ShowEditButton = False
        Me.lupCaseoperatingProvider.ShowInsertButton = False
        Me.lupCaseoperatingProvider.Size = New System.Drawing.Size(433, 20)
        Me.lupCaseoperatingProvider.StyleController = Me.LayoutControlCase
        Me.lupCaseoperatingProvider.TabIndex = 31
        '
        'lupCasePurchasedServiceProvider
        '
        Me.lupCasePurchasedServiceProvider.EnterMoveNextControl = True
        Me.lupCasePurchasedServiceProvider.FriendlyName = "Purchased Services Provider"
        Me.lupCasePurchasedServiceProvider.Location = New System.Drawing.Point(193, 714)
        Me.lupCasePurchasedServiceProvider.Name = "lupCasePurchasedServiceProvider"
        Me.lupCasePurchasedServiceProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCasePurchasedServiceProvider.Properties.NullText = ""
        Me.lupCasePurchasedServiceProvider.RefreshDataSourceAction = Nothing
        Me.lupCasePurchasedServiceProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCasePurchasedServiceProvider.ShowEditButton = False
        Me.lupCasePurchasedServiceProvider.ShowInsertButton = False
        Me.lupCasePurchasedServiceProvider.Size = New System.Drawing.Size(335, 20)
        Me.lupCasePurchasedServiceProvider.StyleController = Me.LayoutControlCase
        Me.lupCasePurchasedServiceProvider.TabIndex = 32
        '
        'lupCaseOrderingProvider
        '
        Me.lupCaseOrderingProvider.EnterMoveNextControl = True
        Me.lupCaseOrderingProvider.FriendlyName = "Ordering Provider"
        Me.lupCaseOrderingProvider.Location = New System.Drawing.Point(689, 714)
        Me.lupCaseOrderingProvider.Name = "lupCaseOrderingProvider"
        Me.lupCaseOrderingProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCaseOrderingProvider.Properties.NullText = ""
        Me.lupCaseOrderingProvider.RefreshDataSourceAction = Nothing
        Me.lupCaseOrderingProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseOrderingProvider.ShowEditButton = False
        Me.lupCaseOrderingProvider.ShowInsertButton = False
        Me.lupCaseOrderingProvider.Size = New System.Drawing.Size(433, 20)
        Me.lupCaseOrderingProvider.StyleController = Me.LayoutControlCase
        Me.lupCaseOrderingProvider.TabIndex = 33
        '
        'lupCaseEmployer
        '
        Me.lupCaseEmployer.EnterMoveNextControl = True
        Me.lupCaseEmployer.FriendlyName = ""
        Me.lupCaseEmployer.Location = New System.Drawing.Point(193, 738)
        Me.lupCaseEmployer.Name = "lupCaseEmployer"
        Me.lupCaseEmployer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCaseEmployer.Properties.NullText = ""
        Me.lupCaseEmployer.RefreshDataSourceAction = Nothing
        Me.lupCaseEmployer.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseEmployer.ShowEditButton = False
        Me.lupCaseEmployer.ShowInsertButton = False
        Me.lupCaseEmployer.Size = New System.Drawing.Size(335, 20)
        Me.lupCaseEmployer.StyleController = Me.LayoutControlCase
        Me.lupCaseEmployer.TabIndex = 34
        '
        'lupCaseDefaultProvider
        '
        Me.lupCaseDefaultProvider.EnterMoveNextControl = True
        Me.lupCaseDefaultProvider.FriendlyName = "Default Provider"
        Me.lupCaseDefaultProvider.Location = New System.Drawing.Point(193, 642)
        Me.lupCaseDefaultProvider.Name = "lupCaseDefaultProvider"
        Me.lupCaseDefaultProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCaseDefaultProvider.Properties.NullText = ""
        Me.lupCaseDefaultProvider.RefreshDataSourceAction = Nothing
        Me.lupCaseDefaultProvider.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseDefaultProvider.ShowEditButton = False
        Me.lupCaseDefaultProvider.ShowInsertButton = False
        Me.lupCaseDefaultProvider.Size = New System.Drawing.Size(335, 20)
        Me.lupCaseDefaultProvider.StyleController = Me.LayoutControlCase
        Me.lupCaseDefaultProvider.TabIndex = 26
        '
        'lupCaseFacility
        '
        Me.lupCaseFacility.EnterMoveNextControl = True
        Me.lupCaseFacility.FriendlyName = "Facility"
        Me.lupCaseFacility.Location = New System.Drawing.Point(689, 642)
        Me.lupCaseFacility.Name = "lupCaseFacility"
        Me.lupCaseFacility.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.lupCaseFacility.Properties.NullText = ""
        Me.lupCaseFacility.RefreshDataSourceAction = Nothing
        Me.lupCaseFacility.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseFacility.ShowEditButton = False
        Me.lupCaseFacility.ShowInsertButton = False
        Me.lupCaseFacility.Size = New System.Drawing.Size(433, 20)
        Me.lupCaseFacility.StyleController = Me.LayoutControlCase
    End Sub

End Class
