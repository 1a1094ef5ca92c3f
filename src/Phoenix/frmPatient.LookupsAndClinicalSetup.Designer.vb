Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        lupCasePCP.Properties.NullText = ""
        lupCasePCP.RefreshDataSourceAction = Nothing
        lupCasePCP.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCasePCP.ShowEditButton = False
        lupCasePCP.ShowInsertButton = False
        lupCasePCP.Size = New System.Drawing.Size(371, 20)
        lupCasePCP.StyleController = Me.LayoutControlPatients
        lupCasePCP.TabIndex = 203
        lupCaseReferringPatient.EnterMoveNextControl = True
        lupCaseReferringPatient.FriendlyName = ""
        lupCaseReferringPatient.Location = New System.Drawing.Point(181, 477)
        lupCaseReferringPatient.Name = "lupCaseReferringPatient"
        lupCaseReferringPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        lupCaseReferringPatient.Properties.NullText = ""
        lupCaseReferringPatient.RefreshDataSourceAction = Nothing
        lupCaseReferringPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCaseReferringPatient.ShowEditButton = False
        lupCaseReferringPatient.ShowInsertButton = False
        lupCaseReferringPatient.Size = New System.Drawing.Size(679, 20)
        lupCaseReferringPatient.StyleController = Me.LayoutControlPatients
        lupCaseReferringPatient.TabIndex = 202
        lupCaseFacility.EnterMoveNextControl = True
        lupCaseFacility.FriendlyName = "Facility"
        lupCaseFacility.Location = New System.Drawing.Point(725, 1705)
        lupCaseFacility.Name = "lupCaseFacility"
        lupCaseFacility.Properties.AllowMouseWheel = False
        lupCaseFacility.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        lupCaseFacility.Properties.NullText = ""
        lupCaseFacility.RefreshDataSourceAction = Nothing
        lupCaseFacility.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCaseFacility.ShowEditButton = False
        lupCaseFacility.ShowInsertButton = False
        lupCaseFacility.Size = New System.Drawing.Size(377, 20)
        lupCaseFacility.StyleController = Me.LayoutControlPatients
        lupCaseFacility.TabIndex = 201
        lupCaseEmployer.EditValue = "-1"
        lupCaseEmployer.EnterMoveNextControl = True
        lupCaseEmployer.FriendlyName = "Employer"
        lupCaseEmployer.Location = New System.Drawing.Point(193, 1801)
        lupCaseEmployer.Name = "lupCaseEmployer"
        lupCaseEmployer.Properties.AllowMouseWheel = False
        lupCaseEmployer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        lupCaseEmployer.Properties.NullText = ""
        lupCaseEmployer.RefreshDataSourceAction = Nothing
        lupCaseEmployer.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCaseEmployer.ShowEditButton = False
        lupCaseEmployer.ShowInsertButton = False
        lupCaseEmployer.Size = New System.Drawing.Size(371, 20)
        lupCaseEmployer.StyleController = Me.LayoutControlPatients
        lupCaseEmployer.TabIndex = 200
        lupCaseSecondaryIns.EnterMoveNextControl = True
        lupCaseSecondaryIns.FriendlyName = "Secondary Insurance"
        lupCaseSecondaryIns.Location = New System.Drawing.Point(193, 630)
        lupCaseSecondaryIns.Name = "lupCaseSecondaryIns"
        lupCaseSecondaryIns.Properties.AllowMouseWheel = False
        lupCaseSecondaryIns.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        lupCaseSecondaryIns.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        lupCaseSecondaryIns.Properties.NullText = ""
        lupCaseSecondaryIns.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        lupCaseSecondaryIns.RefreshDataSourceAction = Nothing
        lupCaseSecondaryIns.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCaseSecondaryIns.ShowEditButton = False
        lupCaseSecondaryIns.ShowInsertButton = False
        lupCaseSecondaryIns.Size = New System.Drawing.Size(328, 20)
        lupCaseSecondaryIns.StyleController = Me.LayoutControlPatients
        lupCaseSecondaryIns.TabIndex = 198
        lupCaseTertiaryIns.EnterMoveNextControl = True
        lupCaseTertiaryIns.FriendlyName = "Tertiary Insurance"
        lupCaseTertiaryIns.Location = New System.Drawing.Point(193, 630)
        lupCaseTertiaryIns.Name = "lupCaseTertiaryIns"
        lupCaseTertiaryIns.Properties.AllowMouseWheel = False
        lupCaseTertiaryIns.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        lupCaseTertiaryIns.Properties.NullText = ""
        lupCaseTertiaryIns.RefreshDataSourceAction = Nothing
        lupCaseTertiaryIns.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCaseTertiaryIns.ShowEditButton = False
        lupCaseTertiaryIns.ShowInsertButton = False
        lupCaseTertiaryIns.Size = New System.Drawing.Size(324, 20)
        lupCaseTertiaryIns.StyleController = Me.LayoutControlPatients
        lupCaseTertiaryIns.TabIndex = 199
        lupCasePrimaryInsurance.EditValue = ""
        lupCasePrimaryInsurance.EnterMoveNextControl = True
        lupCasePrimaryInsurance.FriendlyName = "Primary Insurance"
        lupCasePrimaryInsurance.Location = New System.Drawing.Point(193, 630)
        lupCasePrimaryInsurance.Name = "lupCasePrimaryInsurance"
        lupCasePrimaryInsurance.Properties.AllowMouseWheel = False
        lupCasePrimaryInsurance.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        lupCasePrimaryInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        lupCasePrimaryInsurance.Properties.NullText = ""
        lupCasePrimaryInsurance.Properties.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.ContentWidth
        lupCasePrimaryInsurance.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        lupCasePrimaryInsurance.Properties.Tag = ""
        lupCasePrimaryInsurance.RefreshDataSourceAction = Nothing
        lupCasePrimaryInsurance.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        lupCasePrimaryInsurance.ShowEditButton = False
        lupCasePrimaryInsurance.ShowInsertButton = False
        lupCasePrimaryInsurance.Size = New System.Drawing.Size(346, 20)
        lupCasePrimaryInsurance.StyleController = Me.LayoutControlPatients
        lupCasePrimaryInsurance.TabIndex = 197
        lupCaseMSPReason.EditValue = ""
        lupCaseMSPReason.EnterMoveNextControl = True
        lupCaseMSPReason.Location = New System.Drawing.Point(193, 678)
        lupCaseMSPReason.Name = "lupCaseMSPReason"
        lupCaseMSPReason.Properties.AllowMouseWheel = False
        lupCaseMSPReason.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        lupCaseMSPReason.Properties.NullText = ""
        lupCaseMSPReason.Size = New System.Drawing.Size(909, 20)
        lupCaseMSPReason.StyleController = Me.LayoutControlPatients
        lupCaseMSPReason.TabIndex = 184
        lupCaseTertiaryInsType.EditValue = ""
        lupCaseTertiaryInsType.EnterMoveNextControl = True
        lupCaseTertiaryInsType.Location = New System.Drawing.Point(678, 654)
        lupCaseTertiaryInsType.Name = "lupCaseTertiaryInsType"
        lupCaseTertiaryInsType.Properties.AllowMouseWheel = False
        lupCaseTertiaryInsType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        lupCaseTertiaryInsType.Properties.NullText = ""
        lupCaseTertiaryInsType.Size = New System.Drawing.Size(424, 20)
        lupCaseTertiaryInsType.StyleController = Me.LayoutControlPatients
        lupCaseTertiaryInsType.TabIndex = 183
        lupCasePrimaryInsType.EditValue = ""
        lupCasePrimaryInsType.EnterMoveNextControl = True
        lupCasePrimaryInsType.Location = New System.Drawing.Point(700, 654)
        lupCasePrimaryInsType.Name = "lupCasePrimaryInsType"
        lupCasePrimaryInsType.Properties.AllowMouseWheel = False
        lupCasePrimaryInsType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        lupCasePrimaryInsType.Properties.NullText = ""
        lupCasePrimaryInsType.Size = New System.Drawing.Size(402, 20)
        lupCasePrimaryInsType.StyleController = Me.LayoutControlPatients
        lupCasePrimaryInsType.TabIndex = 182
        flxCaseClaimDates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        flxCaseClaimDates.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDateUID, Me.colDateType, Me.colDateQualifiers, Me.colDateFrom, Me.colDateFromLookup, Me.colDateTo, Me.colDateToLookup, Me.colDateDelete})
        flxCaseClaimDates.Cursor = System.Windows.Forms.Cursors.Default
        flxCaseClaimDates.Location = New System.Drawing.Point(36, 1541)
        flxCaseClaimDates.Name = "flxCaseClaimDates"
        flxCaseClaimDates.RowHeadersVisible = False
        flxCaseClaimDates.Size = New System.Drawing.Size(1066, 116)
        flxCaseClaimDates.TabIndex = 176
        colDateUID.HeaderText = "UID"
        colDateUID.Name = "colDateUID"
        colDateUID.Visible = False
        colDateType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        colDateType.HeaderText = "Type of Date"
        colDateType.Name = "colDateType"
        colDateQualifiers.HeaderText = "Qualifier"
        colDateQualifiers.Name = "colDateQualifiers"
        colDateQualifiers.ReadOnly = True
        colDateFrom.HeaderText = "Date From"
        colDateFrom.Name = "colDateFrom"
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.NullValue = "..."
        colDateFromLookup.DefaultCellStyle = DataGridViewCellStyle37
        colDateFromLookup.HeaderText = "..."
        colDateFromLookup.Name = "colDateFromLookup"
        colDateFromLookup.UseColumnTextForButtonValue = True
        colDateFromLookup.Width = 25
        colDateTo.HeaderText = "Date To"
        colDateTo.Name = "colDateTo"
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle38.NullValue = "..."
        colDateToLookup.DefaultCellStyle = DataGridViewCellStyle38
        colDateToLookup.HeaderText = "..."
        colDateToLookup.Name = "colDateToLookup"
        colDateToLookup.UseColumnTextForButtonValue = True
        colDateToLookup.Width = 25
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.NullValue = "Delete"
        colDateDelete.DefaultCellStyle = DataGridViewCellStyle39
        colDateDelete.HeaderText = "Delete"
        colDateDelete.Name = "colDateDelete"
        colDateDelete.UseColumnTextForButtonValue = True
        colDateDelete.Width = 50
        tknCaseSpinalConditionCodes.EnterMoveNextControl = True
        tknCaseSpinalConditionCodes.Location = New System.Drawing.Point(193, 2301)
        tknCaseSpinalConditionCodes.Name = "tknCaseSpinalConditionCodes"
        tknCaseSpinalConditionCodes.Properties.Separators.AddRange(New String() {","})
        tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Acute Condition", "A"))
        tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Chronic Condition", "C"))
        tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Non-acute", "D"))
        tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Non-Life Threatening", "E"))
        tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Routine", "F"))
        tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Symptomatic", "G"))
        tknCaseSpinalConditionCodes.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Acute Manifestation of Chronic Conditon", "M"))
        tknCaseSpinalConditionCodes.Size = New System.Drawing.Size(318, 20)
        tknCaseSpinalConditionCodes.StyleController = Me.LayoutControlPatients
        tknCaseSpinalConditionCodes.TabIndex = 196
        tknRace.EnterMoveNextControl = True
        tknRace.Location = New System.Drawing.Point(608, 240)
        tknRace.Name = "tknRace"
        tknRace.Properties.MaxTokenCount = 2
        tknRace.Properties.Separators.AddRange(New String() {","})
        tknRace.Properties.ShowRemoveTokenButtons = True
        tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("American Indian or Alaska Native", "I"))
        tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Asian", "A"))
        tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Black or African American", "B"))
        tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Native Hawaiian or Other Pacific Islander", "P"))
        tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("White", "W"))
        tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Other", "E"))
        tknRace.Properties.Tokens.Add(New DevExpress.XtraEditors.TokenEditToken("Declined", "7"))
        tknRace.Size = New System.Drawing.Size(279, 20)
        tknRace.StyleController = Me.LayoutControlPatients
        tknRace.TabIndex = 174
        lsvVisits.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colVisitID, Me.colVisitDate, Me.colVisitType, Me.colVisitTherapist, Me.colVisitStatus, Me.colTreatments, Me.colTimedTreatments, Me.colUnits})
        lsvVisits.FullRowSelect = True
        lsvVisits.HideSelection = False
        lsvVisits.Location = New System.Drawing.Point(36, 981)
        lsvVisits.Name = "lsvVisits"
        lsvVisits.Size = New System.Drawing.Size(812, 196)
        lsvVisits.TabIndex = 165
        lsvVisits.UseCompatibleStateImageBehavior = False
        lsvVisits.View = System.Windows.Forms.View.Details
        colVisitID.Text = ""
        colVisitID.Width = 0
        colVisitDate.Text = "Visit Date"
        colVisitDate.Width = 67
        colVisitType.Text = "Visit Type"
        colVisitType.Width = 75
        colVisitTherapist.Text = "Therapist"
        colVisitTherapist.Width = 80
        colVisitStatus.Text = "Note Status"
        colVisitStatus.Width = 100
        colTreatments.Text = "Treatments"
        colTreatments.Width = 70
        colTimedTreatments.Text = "Timed Tmts"
        colTimedTreatments.Width = 72
        colUnits.Text = "Units"
        Panel1.Controls.Add(Me.lblUnits)
        Panel1.Controls.Add(Me.txtUnitCount)
        Panel1.Controls.Add(Me.txtTimedTreatments)
        Panel1.Controls.Add(Me.txtTreatments)
        Panel1.Controls.Add(Me.lblTimedTreatments)
        Panel1.Controls.Add(Me.lblTreatments)
        Panel1.Controls.Add(Me.txtFirstNote)
        Panel1.Controls.Add(Me.txtFirstVisit)
        Panel1.Controls.Add(Me.lblFirstReport)
        Panel1.Controls.Add(Me.lblFirstVisit)
        Panel1.Controls.Add(Me.txtLastNote)
        Panel1.Controls.Add(Me.txtLastVisitDate)
        Panel1.Controls.Add(Me.txtNoteCount)
        Panel1.Controls.Add(Me.txtVisitCount)
        Panel1.Controls.Add(Me.lblLastReport)
        Panel1.Controls.Add(Me.lblLastVisit)
        Panel1.Controls.Add(Me.lblNotes)
        Panel1.Controls.Add(Me.lblVisits)
        Panel1.Location = New System.Drawing.Point(36, 1181)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(812, 56)
        Panel1.TabIndex = 166
        lblUnits.AutoSize = True
        lblUnits.Location = New System.Drawing.Point(458, 7)
        lblUnits.Name = "lblUnits"
        lblUnits.Size = New System.Drawing.Size(31, 13)
        lblUnits.TabIndex = 17
        lblUnits.Text = "Units"
        txtUnitCount.Enabled = False
        txtUnitCount.Location = New System.Drawing.Point(494, 4)
        txtUnitCount.Name = "txtUnitCount"
        txtUnitCount.Size = New System.Drawing.Size(29, 20)
        txtUnitCount.TabIndex = 16
        txtTimedTreatments.Enabled = False
        txtTimedTreatments.Location = New System.Drawing.Point(420, 30)
        txtTimedTreatments.Name = "txtTimedTreatments"
        txtTimedTreatments.Size = New System.Drawing.Size(29, 20)
        txtTimedTreatments.TabIndex = 15
        txtTreatments.Enabled = False
        txtTreatments.Location = New System.Drawing.Point(420, 4)
        txtTreatments.Name = "txtTreatments"
        txtTreatments.Size = New System.Drawing.Size(29, 20)
        txtTreatments.TabIndex = 14
        lblTimedTreatments.AutoSize = True
        lblTimedTreatments.Location = New System.Drawing.Point(351, 33)
        lblTimedTreatments.Name = "lblTimedTreatments"
        lblTimedTreatments.Size = New System.Drawing.Size(62, 13)
        lblTimedTreatments.TabIndex = 13
        lblTimedTreatments.Text = "Timed Tmts"
        lblTreatments.AutoSize = True
        lblTreatments.Location = New System.Drawing.Point(352, 7)
        lblTreatments.Name = "lblTreatments"
        lblTreatments.Size = New System.Drawing.Size(60, 13)
        lblTreatments.TabIndex = 12
        lblTreatments.Text = "Treatments"
        txtFirstNote.Enabled = False
        txtFirstNote.Location = New System.Drawing.Point(84, 30)
        txtFirstNote.Mask = "00/00/0000"
        txtFirstNote.Name = "txtFirstNote"
        txtFirstNote.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        txtFirstNote.Size = New System.Drawing.Size(53, 20)
        txtFirstNote.TabIndex = 11
        txtFirstNote.ValidatingType = GetType(Date)
        txtFirstVisit.Enabled = False
        txtFirstVisit.Location = New System.Drawing.Point(84, 4)
        txtFirstVisit.Mask = "00/00/0000"
        txtFirstVisit.Name = "txtFirstVisit"
        txtFirstVisit.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        txtFirstVisit.Size = New System.Drawing.Size(53, 20)
        txtFirstVisit.TabIndex = 10
        txtFirstVisit.ValidatingType = GetType(Date)
        lblFirstReport.AutoSize = True
        lblFirstReport.Location = New System.Drawing.Point(15, 33)
        lblFirstReport.Name = "lblFirstReport"
        lblFirstReport.Size = New System.Drawing.Size(61, 13)
        lblFirstReport.TabIndex = 9
        lblFirstReport.Text = "First Report"
        lblFirstVisit.AutoSize = True
        lblFirstVisit.Location = New System.Drawing.Point(15, 7)
        lblFirstVisit.Name = "lblFirstVisit"
        lblFirstVisit.Size = New System.Drawing.Size(48, 13)
        lblFirstVisit.TabIndex = 8
        lblFirstVisit.Text = "First Visit"
        txtLastNote.Enabled = False
        txtLastNote.Location = New System.Drawing.Point(215, 30)
        txtLastNote.Mask = "00/00/0000"
        txtLastNote.Name = "txtLastNote"
        txtLastNote.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        txtLastNote.Size = New System.Drawing.Size(53, 20)
        txtLastNote.TabIndex = 7
        txtLastNote.ValidatingType = GetType(Date)
        txtLastVisitDate.Enabled = False
        txtLastVisitDate.Location = New System.Drawing.Point(215, 4)
        txtLastVisitDate.Mask = "00/00/0000"
        txtLastVisitDate.Name = "txtLastVisitDate"
        txtLastVisitDate.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        txtLastVisitDate.Size = New System.Drawing.Size(53, 20)
        txtLastVisitDate.TabIndex = 6
        txtLastVisitDate.ValidatingType = GetType(Date)
        txtNoteCount.Enabled = False
        txtNoteCount.Location = New System.Drawing.Point(315, 30)
        txtNoteCount.Name = "txtNoteCount"
        txtNoteCount.Size = New System.Drawing.Size(29, 20)
        txtNoteCount.TabIndex = 5
        txtVisitCount.Enabled = False
        txtVisitCount.Location = New System.Drawing.Point(315, 4)
        txtVisitCount.Name = "txtVisitCount"
        txtVisitCount.Size = New System.Drawing.Size(29, 20)
        txtVisitCount.TabIndex = 4
        lblLastReport.AutoSize = True
        lblLastReport.Location = New System.Drawing.Point(146, 33)
        lblLastReport.Name = "lblLastReport"
        lblLastReport.Size = New System.Drawing.Size(62, 13)
        lblLastReport.TabIndex = 3
        lblLastReport.Text = "Last Report"
        lblLastVisit.AutoSize = True
        lblLastVisit.Location = New System.Drawing.Point(146, 7)
        lblLastVisit.Name = "lblLastVisit"
        lblLastVisit.Size = New System.Drawing.Size(49, 13)
        lblLastVisit.TabIndex = 2
        lblLastVisit.Text = "Last Visit"
        lblNotes.AutoSize = True
        lblNotes.Location = New System.Drawing.Point(273, 33)
        lblNotes.Name = "lblNotes"
        lblNotes.Size = New System.Drawing.Size(35, 13)
        lblNotes.TabIndex = 1
        lblNotes.Text = "Notes"
        lblVisits.AutoSize = True
        lblVisits.Location = New System.Drawing.Point(274, 7)
        lblVisits.Name = "lblVisits"
        lblVisits.Size = New System.Drawing.Size(31, 13)
        lblVisits.TabIndex = 0
        lblVisits.Text = "Visits"
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        flxMedications.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        flxMedications.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        flxMedications.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMedsMedication, Me.colMedsLookupMedication, Me.colMedsDosage, Me.colMedsLookupDosage, Me.colMedsNote})
        flxMedications.Cursor = System.Windows.Forms.Cursors.Default
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        flxMedications.DefaultCellStyle = DataGridViewCellStyle44
        flxMedications.Location = New System.Drawing.Point(36, 733)
        flxMedications.Name = "flxMedications"
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        flxMedications.RowHeadersDefaultCellStyle = DataGridViewCellStyle45
        flxMedications.RowHeadersWidth = 25
        flxMedications.Size = New System.Drawing.Size(812, 176)
        flxMedications.TabIndex = 156
        colMedsMedication.HeaderText = "Medication"
        colMedsMedication.Name = "colMedsMedication"
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.NullValue = "..."
        colMedsLookupMedication.DefaultCellStyle = DataGridViewCellStyle46
        colMedsLookupMedication.HeaderText = "..."
        colMedsLookupMedication.Name = "colMedsLookupMedication"
        colMedsLookupMedication.UseColumnTextForButtonValue = True
        colMedsLookupMedication.Width = 25
        colMedsDosage.HeaderText = "Dosage"
        colMedsDosage.Name = "colMedsDosage"
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.NullValue = "..."
        colMedsLookupDosage.DefaultCellStyle = DataGridViewCellStyle47
        colMedsLookupDosage.HeaderText = "..."
        colMedsLookupDosage.Name = "colMedsLookupDosage"
        colMedsLookupDosage.UseColumnTextForButtonValue = True
        colMedsLookupDosage.Width = 25
        colMedsNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        colMedsNote.HeaderText = "Note"
        colMedsNote.Name = "colMedsNote"
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        flxMedicalHistory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle48
        flxMedicalHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        flxMedicalHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colHxCondition, Me.colLookupCondition, Me.colHxOnset, Me.colLookupOnset, Me.colHxNote})
        flxMedicalHistory.Cursor = System.Windows.Forms.Cursors.Default
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        flxMedicalHistory.DefaultCellStyle = DataGridViewCellStyle49
        flxMedicalHistory.Location = New System.Drawing.Point(36, 537)
        flxMedicalHistory.Name = "flxMedicalHistory"
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        flxMedicalHistory.RowHeadersDefaultCellStyle = DataGridViewCellStyle50
        flxMedicalHistory.RowHeadersWidth = 25
        flxMedicalHistory.Size = New System.Drawing.Size(812, 146)
        flxMedicalHistory.TabIndex = 154
        colHxCondition.HeaderText = "Condition"
        colHxCondition.Name = "colHxCondition"
        colHxCondition.Width = 120
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.NullValue = "..."
        colLookupCondition.DefaultCellStyle = DataGridViewCellStyle51
        colLookupCondition.HeaderText = "..."
        colLookupCondition.Name = "colLookupCondition"
        colLookupCondition.UseColumnTextForButtonValue = True
        colLookupCondition.Width = 25
        colHxOnset.HeaderText = "Onset"
        colHxOnset.Name = "colHxOnset"
        colHxOnset.Width = 75
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.NullValue = "..."
        colLookupOnset.DefaultCellStyle = DataGridViewCellStyle52
        colLookupOnset.HeaderText = "..."
        colLookupOnset.Name = "colLookupOnset"
        colLookupOnset.UseColumnTextForButtonValue = True
        colLookupOnset.Width = 25
        colHxNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        colHxNote.HeaderText = "Note"
        colHxNote.Name = "colHxNote"
        ToolStrip3.AutoSize = False
        ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cboShowVisits, Me.tbrVisits})
        ToolStrip3.Location = New System.Drawing.Point(36, 957)
        ToolStrip3.Name = "ToolStrip3"
        ToolStrip3.Size = New System.Drawing.Size(812, 20)
        ToolStrip3.TabIndex = 167
        ToolStrip3.Text = "ToolStrip3"
        cboShowVisits.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        cboShowVisits.AutoSize = False
        cboShowVisits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboShowVisits.Name = "cboShowVisits"
        cboShowVisits.Size = New System.Drawing.Size(200, 23)
        tbrVisits.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        tbrVisits.Name = "tbrVisits"
        tbrVisits.Size = New System.Drawing.Size(87, 17)
        tbrVisits.Text = "Show Visits for:"
        flxSupportingDocs.AllowUserToAddRows = False
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle53.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        flxSupportingDocs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle53
        flxSupportingDocs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        flxSupportingDocs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDocumentFile, Me.colDocumentName, Me.colDocumentDescription, Me.colDocumentType, Me.colDocumentStatus, Me.colDocumentUID, Me.colDocumentCBOCase})
        flxSupportingDocs.Cursor = System.Windows.Forms.Cursors.Default
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle54.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle54.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        flxSupportingDocs.DefaultCellStyle = DataGridViewCellStyle54
        flxSupportingDocs.Location = New System.Drawing.Point(24, 2629)
        flxSupportingDocs.MinimumSize = New System.Drawing.Size(0, 150)
        flxSupportingDocs.Name = "flxSupportingDocs"
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle55.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle55.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        flxSupportingDocs.RowHeadersDefaultCellStyle = DataGridViewCellStyle55
        flxSupportingDocs.RowHeadersWidth = 20
        flxSupportingDocs.Size = New System.Drawing.Size(1090, 150)
        flxSupportingDocs.TabIndex = 157
        colDocumentFile.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        colDocumentFile.HeaderText = "File Name"
        colDocumentFile.Name = "colDocumentFile"
        colDocumentName.HeaderText = "Name"
        colDocumentName.Name = "colDocumentName"
        colDocumentDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        colDocumentDescription.HeaderText = "Description"
        colDocumentDescription.Name = "colDocumentDescription"
        colDocumentType.HeaderText = "Type"
        colDocumentType.Name = "colDocumentType"
        colDocumentType.ReadOnly = True
        colDocumentType.Width = 70
        colDocumentStatus.HeaderText = "Status"
        colDocumentStatus.Name = "colDocumentStatus"
        colDocumentStatus.ReadOnly = True
        colDocumentStatus.Visible = False
        colDocumentUID.HeaderText = "UID"
        colDocumentUID.Name = "colDocumentUID"
        colDocumentUID.ReadOnly = True
        colDocumentUID.Visible = False
        colDocumentCBOCase.HeaderText = "Case"
        colDocumentCBOCase.Name = "colDocumentCBOCase"
        dtpDOB.EditValue = Nothing
        dtpDOB.EnterMoveNextControl = True
        dtpDOB.Location = New System.Drawing.Point(181, 166)
        dtpDOB.Name = "dtpDOB"
        Dim EditorButtonImageOptions54 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        EditorButtonImageOptions54.Image = My.Resources.Resources.calendar
        dtpDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions54, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), New DevExpress.Utils.SerializableAppearanceObject(), New DevExpress.Utils.SerializableAppearanceObject(), New DevExpress.Utils.SerializableAppearanceObject(), New DevExpress.Utils.SerializableAppearanceObject(), "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        dtpDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        dtpDOB.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.DateTimeMaskManager))
        dtpDOB.Properties.MaskSettings.Set("useAdvancingCaret", True)
        dtpDOB.Properties.MaskSettings.Set("mask", "MM/dd/yyyy")
        dtpDOB.Properties.UseMaskAsDisplayFormat = True
        dtpDOB.Size = New System.Drawing.Size(266, 22)
        dtpDOB.StyleController = Me.LayoutControlPatients
        dtpDOB.TabIndex = 20
        dtpDOB.Tag = "PATIENT|DOB"
        txtMiddleInitial.EnterMoveNextControl = True
        txtMiddleInitial.Location = New System.Drawing.Point(181, 70)
        txtMiddleInitial.Name = "txtMiddleInitial"
        txtMiddleInitial.Size = New System.Drawing.Size(266, 20)
        txtMiddleInitial.StyleController = Me.LayoutControlPatients
        txtMiddleInitial.TabIndex = 7
        txtMiddleInitial.Tag = "PATIENT|MIDDLE"
        txtNickname.EnterMoveNextControl = True
        txtNickname.Location = New System.Drawing.Point(608, 70)
        txtNickname.Name = "txtNickname"
        txtNickname.Size = New System.Drawing.Size(68, 20)
        txtNickname.StyleController = Me.LayoutControlPatients
        txtNickname.TabIndex = 6
        txtNickname.Tag = "PATIENT|NICKNAME"
        txtFirstName.EditValue = ""
        txtFirstName.EnterMoveNextControl = True
        txtFirstName.Location = New System.Drawing.Point(608, 46)
        txtFirstName.Name = "txtFirstName"
        txtFirstName.Size = New System.Drawing.Size(279, 20)
        txtFirstName.StyleController = Me.LayoutControlPatients
        txtFirstName.TabIndex = 5
        txtFirstName.Tag = "PATIENT|FNAME"
        txtLastName.EnterMoveNextControl = True
        txtLastName.Location = New System.Drawing.Point(181, 46)
        txtLastName.Name = "txtLastName"
        txtLastName.Size = New System.Drawing.Size(266, 20)
        txtLastName.StyleController = Me.LayoutControlPatients
        txtLastName.TabIndex = 2
        txtLastName.Tag = "PATIENT|LNAME"
        txtAddress1.EnterMoveNextControl = True
        txtAddress1.Location = New System.Drawing.Point(181, 94)
        txtAddress1.Name = "txtAddress1"
        txtAddress1.Size = New System.Drawing.Size(266, 20)
        txtAddress1.StyleController = Me.LayoutControlPatients
        txtAddress1.TabIndex = 10
        txtAddress1.Tag = "PATIENT|ADDRESS"
        txtAddress2.EnterMoveNextControl = True
        txtAddress2.Location = New System.Drawing.Point(608, 94)
        txtAddress2.Name = "txtAddress2"
        txtAddress2.Size = New System.Drawing.Size(279, 20)
        txtAddress2.StyleController = Me.LayoutControlPatients
        txtAddress2.TabIndex = 11
        txtAddress2.Tag = "PATIENT|ADDRESS2"
        txtCity.EnterMoveNextControl = True
        txtCity.Location = New System.Drawing.Point(608, 118)
        txtCity.Name = "txtCity"
        txtCity.Size = New System.Drawing.Size(171, 20)
        txtCity.StyleController = Me.LayoutControlPatients
        txtCity.TabIndex = 12
        txtCity.Tag = "PATIENT|CITY"
        txtState.EnterMoveNextControl = True
        txtState.Location = New System.Drawing.Point(837, 118)
        txtState.MaximumSize = New System.Drawing.Size(30, 0)
        txtState.MinimumSize = New System.Drawing.Size(30, 0)
        txtState.Name = "txtState"
        txtState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        txtState.Properties.MaxLength = 2
        txtState.Size = New System.Drawing.Size(30, 20)
        txtState.StyleController = Me.LayoutControlPatients
        txtState.TabIndex = 13
        txtState.Tag = "PATIENT|STATE"
        txtZip.EnterMoveNextControl = True
        txtZip.Location = New System.Drawing.Point(181, 118)
        txtZip.Name = "txtZip"
        txtZip.Properties.AdvancedModeOptions.AutoCompleteMode = DevExpress.XtraEditors.TextEditAutoCompleteMode.SuggestAppend
        txtZip.Properties.AdvancedModeOptions.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        txtZip.Size = New System.Drawing.Size(266, 20)
        txtZip.StyleController = Me.LayoutControlPatients
        txtZip.TabIndex = 14
        txtZip.Tag = "PATIENT|ZIP"
        cboGender.EnterMoveNextControl = True
        cboGender.Location = New System.Drawing.Point(181, 142)
        cboGender.Name = "cboGender"
        cboGender.Properties.AllowMouseWheel = False
        cboGender.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cboGender.Properties.Items.AddRange(New Object() {"Female", "Male", "Unknown"})
        cboGender.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cboGender.Size = New System.Drawing.Size(266, 20)
        cboGender.StyleController = Me.LayoutControlPatients
        cboGender.TabIndex = 15
        cboGender.Tag = "PATIENT|SEX"
        txtCaseDescription.EnterMoveNextControl = True
        txtCaseDescription.Location = New System.Drawing.Point(638, 546)
        txtCaseDescription.Name = "txtCaseDescription"
        txtCaseDescription.Size = New System.Drawing.Size(476, 20)
        txtCaseDescription.StyleController = Me.LayoutControlPatients
        txtCaseDescription.TabIndex = 21
        txtCasePrimaryID.EnterMoveNextControl = True
        txtCasePrimaryID.Location = New System.Drawing.Point(193, 654)
        txtCasePrimaryID.Name = "txtCasePrimaryID"
        txtCasePrimaryID.Size = New System.Drawing.Size(346, 20)
        txtCasePrimaryID.StyleController = Me.LayoutControlPatients
        txtCasePrimaryID.TabIndex = 23
        dtpCasePrimaryExpiration.EditValue = Nothing
        dtpCasePrimaryExpiration.EnterMoveNextControl = True
        dtpCasePrimaryExpiration.Location = New System.Drawing.Point(700, 726)
        dtpCasePrimaryExpiration.Name = "dtpCasePrimaryExpiration"
        Dim EditorButtonImageOptions55 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        EditorButtonImageOptions55.Image = My.Resources.Resources.calendar
        dtpCasePrimaryExpiration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions55, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), New DevExpress.Utils.SerializableAppearanceObject(), New DevExpress.Utils.SerializableAppearanceObject(), New DevExpress.Utils.SerializableAppearanceObject(), New DevExpress.Utils.SerializableAppearanceObject(), "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
    End Sub

End Class
