Partial Class frmCase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        CType(Me.SearchLookUpEdit6View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit5View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit4View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit3View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView811, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView711, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit4View1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit4View2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit4View3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlCase
        '
        Me.LayoutControlCase.Controls.Add(Me.lsvVisits)
        Me.LayoutControlCase.Controls.Add(Me.ToolStrip3)
        Me.LayoutControlCase.Controls.Add(Me.flxMedicalHistory)
        Me.LayoutControlCase.Controls.Add(Me.flxMedications)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseReferringPatient)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseReferringReferralDate)
        Me.LayoutControlCase.Controls.Add(Me.dtpCasePCPDLS)
        Me.LayoutControlCase.Controls.Add(Me.dtpCasePCPDNV)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseReferringDNV)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseReferringDateLastSeen)
        Me.LayoutControlCase.Controls.Add(Me.dtpCasePCPReferralDate)
        Me.LayoutControlCase.Controls.Add(Me.Panel1)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseChiefComplaint)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseDescription)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseCoPay)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseCause)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseInitialDate)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseExternalID)
        Me.LayoutControlCase.Controls.Add(Me.txtCasePrimaryID)
        Me.LayoutControlCase.Controls.Add(Me.dtpCasePrimaryExpiration)
        Me.LayoutControlCase.Controls.Add(Me.txtCasePrimaryGroupName)
        Me.LayoutControlCase.Controls.Add(Me.dtpCasePrimaryIssueDate)
        Me.LayoutControlCase.Controls.Add(Me.txtCasePrimaryAuth)
        Me.LayoutControlCase.Controls.Add(Me.txtCasePrimaryGroupID)
        Me.LayoutControlCase.Controls.Add(Me.lupCasePrimaryInsType)
        Me.LayoutControlCase.Controls.Add(Me.cboCasePrimarySubscriberRelationship)
        Me.LayoutControlCase.Controls.Add(Me.lupCasePrimarySubscriberPatient)
        Me.LayoutControlCase.Controls.Add(Me.lupCasePrimaryInsurance)
        Me.LayoutControlCase.Controls.Add(Me.cboCasePrimarySubscriberIs)
        Me.LayoutControlCase.Controls.Add(Me.cboCasePrimaryPlan)
        Me.LayoutControlCase.Controls.Add(Me.txtCasePrimaryClaimNumber)
        Me.LayoutControlCase.Controls.Add(Me.chkCasePrimaryAutoBill)
        Me.LayoutControlCase.Controls.Add(Me.cboCasePrimaryAcceptAssignment)
        Me.LayoutControlCase.Controls.Add(Me.lupCasePrimarySubscriberGuarantor)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseSecondaryExpiration)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseSecondaryAuth)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseSecondaryGroupID)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseSecondaryClaimNumber)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseSecondaryIssueDate)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseSecondaryInsType)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseSecondaryIns)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseSecondarySubscriberRelationship)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseSecondarySubscriberGuarantor)
        Me.LayoutControlCase.Controls.Add(Me.chkCaseSecondaryAutoBill)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseSecondaryPlan)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseSecondaryID)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseSecondaryGroupName)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseSecondaryAcceptAssignment)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseSecondarySubscriberIs)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseSecondarySubscriberPatient)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseMSPReason)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseTertiaryIns)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseTertiaryID)
        Me.LayoutControlCase.Controls.Add(Me.chkCaseTertiaryAutoBill)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseTertiaryGroupID)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseTertiaryExpiration)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseTertiaryAuth)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseTertiaryIssueDate)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseTertiarySubscriberGuarantor)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseTertiaryClaimNumber)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseTertiaryPlan)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseTertiaryAcceptAssignment)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseTertiarySubscriberIs)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseTertiarySubscriberRelationship)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseTertiarySubscriberPatient)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseTertiaryInsType)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseTertiaryGroupName)
        Me.LayoutControlCase.Controls.Add(Me.lupArStatusCode)
        Me.LayoutControlCase.Controls.Add(Me.ckAutoBill)
        Me.LayoutControlCase.Controls.Add(Me.flxDxCodes)
        Me.LayoutControlCase.Controls.Add(Me.flxCaseClaimDates)
        Me.LayoutControlCase.Controls.Add(Me.splitAuths)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseAttorney)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseReferringProvider)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseSupervisingProvider)
        Me.LayoutControlCase.Controls.Add(Me.lupCasePCP)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseoperatingProvider)
        Me.LayoutControlCase.Controls.Add(Me.lupCasePurchasedServiceProvider)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseOrderingProvider)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseEmployer)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseDefaultProvider)
        Me.LayoutControlCase.Controls.Add(Me.lupCaseFacility)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseReturnToWorkType)
        Me.LayoutControlCase.Controls.Add(Me.udCaseMonthsTreated)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseBirthWeight)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseBirthWeightUnits)
        Me.LayoutControlCase.Controls.Add(Me.chkCaseFamilyPlanning)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseStudentStatus)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseAccidentType)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseAccidentState)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseBillingCategoryCode)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseSurgicalProcedure)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseLastVisit)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseSpecialProgramCode)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseBenefitsAssignmentIndicator)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseReleaseOfInformationAuthorized)
        Me.LayoutControlCase.Controls.Add(Me.cboEPSDT)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseEmploymentStatus)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseSurgeryDate)
        Me.LayoutControlCase.Controls.Add(Me.tknCaseSpinalConditionCodes)
        Me.LayoutControlCase.Controls.Add(Me.dtpDateOfDeath)
        Me.LayoutControlCase.Controls.Add(Me.txtGuardian)
        Me.LayoutControlCase.Controls.Add(Me.cboCaseResponsibleParty)
        Me.LayoutControlCase.Controls.Add(Me.lupRPPatient)
        Me.LayoutControlCase.Controls.Add(Me.lupRPGuarantor)
        Me.LayoutControlCase.Controls.Add(Me.lupRPAttorney)
        Me.LayoutControlCase.Controls.Add(Me.lupRPEmployer)
        Me.LayoutControlCase.Controls.Add(Me.cmdSave)
        Me.LayoutControlCase.Controls.Add(Me.txtQCode)
        Me.LayoutControlCase.Controls.Add(Me.cmdCancel)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseTertiaryInsName)
        Me.LayoutControlCase.Controls.Add(Me.txtCasePrimaryInsuranceName)
        Me.LayoutControlCase.Controls.Add(Me.txtCaseSecondaryInsuranceName)
        Me.LayoutControlCase.Controls.Add(Me.dtpCaseExpirationDate)
        Me.LayoutControlCase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlCase.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgClinical})
        Me.LayoutControlCase.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlCase.Name = "LayoutControlCase"
        Me.LayoutControlCase.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(835, 387, 716, 684))
        Me.LayoutControlCase.OptionsCustomizationForm.ShowLoadButton = False
        Me.LayoutControlCase.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.LayoutControlCase.OptionsCustomizationForm.ShowSaveButton = False
        Me.LayoutControlCase.OptionsFocus.AllowFocusTabbedGroups = False
        Me.LayoutControlCase.Root = Me.lcgPatientDemos
        Me.LayoutControlCase.Size = New System.Drawing.Size(1175, 916)
        Me.LayoutControlCase.TabIndex = 0
        Me.LayoutControlCase.TabStop = False
        Me.LayoutControlCase.Text = "LayoutControl1"
        '
        'lsvVisits
        '
        Me.lsvVisits.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colVisitID, Me.colVisitDate, Me.colVisitType, Me.colVisitTherapist, Me.colVisitStatus, Me.colTreatments, Me.colTimedTreatments, Me.colUnits})
        Me.lsvVisits.FullRowSelect = True
        Me.lsvVisits.HideSelection = False
        Me.lsvVisits.Location = New System.Drawing.Point(36, 981)
        Me.lsvVisits.Name = "lsvVisits"
        Me.lsvVisits.Size = New System.Drawing.Size(812, 196)
        Me.lsvVisits.TabIndex = 1
        Me.lsvVisits.UseCompatibleStateImageBehavior = False
        Me.lsvVisits.View = System.Windows.Forms.View.Details
        '
        'colVisitID
        '
        Me.colVisitID.Text = ""
        Me.colVisitID.Width = 0
        '
        'colVisitDate
        '
        Me.colVisitDate.Text = "Visit Date"
        Me.colVisitDate.Width = 67
        '
        'colVisitType
        '
        Me.colVisitType.Text = "Visit Type"
        Me.colVisitType.Width = 75
        '
        'colVisitTherapist
        '
        Me.colVisitTherapist.Text = "Therapist"
        Me.colVisitTherapist.Width = 80
        '
        'colVisitStatus
        '
        Me.colVisitStatus.Text = "Note Status"
        Me.colVisitStatus.Width = 100
        '
        'colTreatments
        '
        Me.colTreatments.Text = "Treatments"
        Me.colTreatments.Width = 70
        '
        'colTimedTreatments
        '
        Me.colTimedTreatments.Text = "Timed Tmts"
        Me.colTimedTreatments.Width = 72
        '
        'colUnits
        '
        Me.colUnits.Text = "Units"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.AutoSize = False
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cboShowVisits, Me.tbrVisits})
        Me.ToolStrip3.Location = New System.Drawing.Point(36, 957)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(812, 20)
        Me.ToolStrip3.TabIndex = 1
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'cboShowVisits
        '
        Me.cboShowVisits.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cboShowVisits.AutoSize = False
        Me.cboShowVisits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShowVisits.Name = "cboShowVisits"
        Me.cboShowVisits.Size = New System.Drawing.Size(200, 23)
        '
        'tbrVisits
        '
        Me.tbrVisits.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tbrVisits.Name = "tbrVisits"
        Me.tbrVisits.Size = New System.Drawing.Size(87, 17)
        Me.tbrVisits.Text = "Show Visits for:"
        '
        'flxMedicalHistory
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxMedicalHistory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.flxMedicalHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxMedicalHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colHxCondition, Me.colLookupCondition, Me.colHxOnset, Me.colLookupOnset, Me.colHxNote})
        Me.flxMedicalHistory.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxMedicalHistory.DefaultCellStyle = DataGridViewCellStyle2
        Me.flxMedicalHistory.Location = New System.Drawing.Point(36, 537)
        Me.flxMedicalHistory.Name = "flxMedicalHistory"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxMedicalHistory.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.flxMedicalHistory.RowHeadersWidth = 25
        Me.flxMedicalHistory.Size = New System.Drawing.Size(812, 146)
        Me.flxMedicalHistory.TabIndex = 1
        '
        'colHxCondition
        '
        Me.colHxCondition.HeaderText = "Condition"
        Me.colHxCondition.Name = "colHxCondition"
        Me.colHxCondition.Width = 120
        '
        'colLookupCondition
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.NullValue = "..."
        Me.colLookupCondition.DefaultCellStyle = DataGridViewCellStyle4
        Me.colLookupCondition.HeaderText = "..."
        Me.colLookupCondition.Name = "colLookupCondition"
        Me.colLookupCondition.UseColumnTextForButtonValue = True
        Me.colLookupCondition.Width = 25
        '
        'colHxOnset
        '
        Me.colHxOnset.HeaderText = "Onset"
        Me.colHxOnset.Name = "colHxOnset"
        Me.colHxOnset.Width = 75
        '
        'colLookupOnset
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.NullValue = "..."
        Me.colLookupOnset.DefaultCellStyle = DataGridViewCellStyle5
        Me.colLookupOnset.HeaderText = "..."
        Me.colLookupOnset.Name = "colLookupOnset"
        Me.colLookupOnset.UseColumnTextForButtonValue = True
        Me.colLookupOnset.Width = 25
        '
        'colHxNote
        '
        Me.colHxNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colHxNote.HeaderText = "Note"
        Me.colHxNote.Name = "colHxNote"
        '
        'flxMedications
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxMedications.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.flxMedications.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxMedications.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMedsMedication, Me.colMedsLookupMedication, Me.colMedsDosage, Me.colMedsLookupDosage, Me.colMedsNote})
        Me.flxMedications.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.flxMedications.DefaultCellStyle = DataGridViewCellStyle7
        Me.flxMedications.Location = New System.Drawing.Point(36, 733)
        Me.flxMedications.Name = "flxMedications"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.flxMedications.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.flxMedications.RowHeadersWidth = 25
        Me.flxMedications.Size = New System.Drawing.Size(812, 176)
        Me.flxMedications.TabIndex = 1
        '
        'colMedsMedication
        '
        Me.colMedsMedication.HeaderText = "Medication"
        Me.colMedsMedication.Name = "colMedsMedication"
        '
        'colMedsLookupMedication
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = "..."
        Me.colMedsLookupMedication.DefaultCellStyle = DataGridViewCellStyle9
        Me.colMedsLookupMedication.HeaderText = "..."
        Me.colMedsLookupMedication.Name = "colMedsLookupMedication"
        Me.colMedsLookupMedication.UseColumnTextForButtonValue = True
        Me.colMedsLookupMedication.Width = 25
        '
        'colMedsDosage
        '
        Me.colMedsDosage.HeaderText = "Dosage"
        Me.colMedsDosage.Name = "colMedsDosage"
        '
        'colMedsLookupDosage
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.NullValue = "..."
        Me.colMedsLookupDosage.DefaultCellStyle = DataGridViewCellStyle10
        Me.colMedsLookupDosage.HeaderText = "..."
        Me.colMedsLookupDosage.Name = "colMedsLookupDosage"
        Me.colMedsLookupDosage.UseColumnTextForButtonValue = True
        Me.colMedsLookupDosage.Width = 25
        '
        'colMedsNote
        '
        Me.colMedsNote.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colMedsNote.HeaderText = "Note"
        Me.colMedsNote.Name = "colMedsNote"
        '
        'lupCaseReferringPatient
        '
        Me.lupCaseReferringPatient.EnterMoveNextControl = True
        Me.lupCaseReferringPatient.FriendlyName = ""
        Me.lupCaseReferringPatient.Location = New System.Drawing.Point(0, 0)
        Me.lupCaseReferringPatient.Name = "lupCaseReferringPatient"
        Me.lupCaseReferringPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.lupCaseReferringPatient.RefreshDataSourceAction = Nothing
        Me.lupCaseReferringPatient.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupCaseReferringPatient.ShowEditButton = False
        Me.lupCaseReferringPatient.ShowInsertButton = False
        Me.lupCaseReferringPatient.Size = New System.Drawing.Size(100, 20)
        Me.lupCaseReferringPatient.StyleController = Me.LayoutControlCase
        Me.lupCaseReferringPatient.TabIndex = 1
        '
        'dtpCaseReferringReferralDate
        '
        Me.dtpCaseReferringReferralDate.EditValue = Nothing
        Me.dtpCaseReferringReferralDate.EnterMoveNextControl = True
        Me.dtpCaseReferringReferralDate.Location = New System.Drawing.Point(599, 451)
        Me.dtpCaseReferringReferralDate.Name = "dtpCaseReferringReferralDate"
        EditorButtonImageOptions1.Image = My.Resources.Resources.calendar
        Me.dtpCaseReferringReferralDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseReferringReferralDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseReferringReferralDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseReferringReferralDate.Size = New System.Drawing.Size(261, 22)
        Me.dtpCaseReferringReferralDate.StyleController = Me.LayoutControlCase
        Me.dtpCaseReferringReferralDate.TabIndex = 1
        '
        'dtpCasePCPDLS
        '
        Me.dtpCasePCPDLS.EditValue = Nothing
        Me.dtpCasePCPDLS.EnterMoveNextControl = True
        Me.dtpCasePCPDLS.Location = New System.Drawing.Point(181, 425)
        Me.dtpCasePCPDLS.Name = "dtpCasePCPDLS"
        EditorButtonImageOptions2.Image = My.Resources.Resources.calendar
        Me.dtpCasePCPDLS.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCasePCPDLS.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCasePCPDLS.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCasePCPDLS.Size = New System.Drawing.Size(257, 22)
        Me.dtpCasePCPDLS.StyleController = Me.LayoutControlCase
        Me.dtpCasePCPDLS.TabIndex = 1
        '
        'dtpCasePCPDNV
        '
        Me.dtpCasePCPDNV.EditValue = Nothing
        Me.dtpCasePCPDNV.EnterMoveNextControl = True
        Me.dtpCasePCPDNV.Location = New System.Drawing.Point(181, 399)
        Me.dtpCasePCPDNV.Name = "dtpCasePCPDNV"
        EditorButtonImageOptions3.Image = My.Resources.Resources.calendar
        Me.dtpCasePCPDNV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCasePCPDNV.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCasePCPDNV.Size = New System.Drawing.Size(257, 22)
        Me.dtpCasePCPDNV.StyleController = Me.LayoutControlCase
        Me.dtpCasePCPDNV.TabIndex = 1
        '
        'dtpCaseReferringDNV
        '
        Me.dtpCaseReferringDNV.EditValue = Nothing
        Me.dtpCaseReferringDNV.EnterMoveNextControl = True
        Me.dtpCaseReferringDNV.Location = New System.Drawing.Point(599, 399)
        Me.dtpCaseReferringDNV.Name = "dtpCaseReferringDNV"
        EditorButtonImageOptions4.Image = My.Resources.Resources.calendar
        Me.dtpCaseReferringDNV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseReferringDNV.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseReferringDNV.Size = New System.Drawing.Size(261, 22)
        Me.dtpCaseReferringDNV.StyleController = Me.LayoutControlCase
        Me.dtpCaseReferringDNV.TabIndex = 1
        '
        'dtpCaseReferringDateLastSeen
        '
        Me.dtpCaseReferringDateLastSeen.EditValue = Nothing
        Me.dtpCaseReferringDateLastSeen.EnterMoveNextControl = True
        Me.dtpCaseReferringDateLastSeen.Location = New System.Drawing.Point(599, 425)
        Me.dtpCaseReferringDateLastSeen.Name = "dtpCaseReferringDateLastSeen"
        EditorButtonImageOptions5.Image = My.Resources.Resources.calendar
        Me.dtpCaseReferringDateLastSeen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseReferringDateLastSeen.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseReferringDateLastSeen.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseReferringDateLastSeen.Size = New System.Drawing.Size(261, 22)
        Me.dtpCaseReferringDateLastSeen.StyleController = Me.LayoutControlCase
        Me.dtpCaseReferringDateLastSeen.TabIndex = 1
        '
        'dtpCasePCPReferralDate
        '
        Me.dtpCasePCPReferralDate.EditValue = Nothing
        Me.dtpCasePCPReferralDate.EnterMoveNextControl = True
        Me.dtpCasePCPReferralDate.Location = New System.Drawing.Point(181, 451)
        Me.dtpCasePCPReferralDate.Name = "dtpCasePCPReferralDate"
        EditorButtonImageOptions6.Image = My.Resources.Resources.calendar
        Me.dtpCasePCPReferralDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCasePCPReferralDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCasePCPReferralDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCasePCPReferralDate.Size = New System.Drawing.Size(257, 22)
        Me.dtpCasePCPReferralDate.StyleController = Me.LayoutControlCase
        Me.dtpCasePCPReferralDate.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblUnits)
        Me.Panel1.Controls.Add(Me.txtUnitCount)
        Me.Panel1.Controls.Add(Me.txtTimedTreatments)
        Me.Panel1.Controls.Add(Me.txtTreatments)
        Me.Panel1.Controls.Add(Me.lblTimedTreatments)
        Me.Panel1.Controls.Add(Me.lblTreatments)
        Me.Panel1.Controls.Add(Me.txtFirstNote)
        Me.Panel1.Controls.Add(Me.txtFirstVisit)
        Me.Panel1.Controls.Add(Me.lblFirstReport)
        Me.Panel1.Controls.Add(Me.lblFirstVisit)
        Me.Panel1.Controls.Add(Me.txtLastNote)
        Me.Panel1.Controls.Add(Me.txtLastVisitDate)
        Me.Panel1.Controls.Add(Me.txtNoteCount)
        Me.Panel1.Controls.Add(Me.txtVisitCount)
        Me.Panel1.Controls.Add(Me.lblLastReport)
        Me.Panel1.Controls.Add(Me.lblLastVisit)
        Me.Panel1.Controls.Add(Me.lblNotes)
        Me.Panel1.Controls.Add(Me.lblVisits)
        Me.Panel1.Location = New System.Drawing.Point(36, 1181)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(812, 56)
        Me.Panel1.TabIndex = 1
        '
        'lblUnits
        '
        Me.lblUnits.AutoSize = True
        Me.lblUnits.Location = New System.Drawing.Point(458, 7)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(31, 13)
        Me.lblUnits.TabIndex = 17
        Me.lblUnits.Text = "Units"
        '
        'txtUnitCount
        '
        Me.txtUnitCount.Enabled = False
        Me.txtUnitCount.Location = New System.Drawing.Point(494, 4)
        Me.txtUnitCount.Name = "txtUnitCount"
        Me.txtUnitCount.Size = New System.Drawing.Size(29, 20)
        Me.txtUnitCount.TabIndex = 16
        '
        'txtTimedTreatments
        '
        Me.txtTimedTreatments.Enabled = False
        Me.txtTimedTreatments.Location = New System.Drawing.Point(420, 30)
        Me.txtTimedTreatments.Name = "txtTimedTreatments"
        Me.txtTimedTreatments.Size = New System.Drawing.Size(29, 20)
        Me.txtTimedTreatments.TabIndex = 15
        '
        'txtTreatments
        '
        Me.txtTreatments.Enabled = False
        Me.txtTreatments.Location = New System.Drawing.Point(420, 4)
        Me.txtTreatments.Name = "txtTreatments"
        Me.txtTreatments.Size = New System.Drawing.Size(29, 20)
        Me.txtTreatments.TabIndex = 14
        '
        'lblTimedTreatments
        '
        Me.lblTimedTreatments.AutoSize = True
        Me.lblTimedTreatments.Location = New System.Drawing.Point(351, 33)
        Me.lblTimedTreatments.Name = "lblTimedTreatments"
        Me.lblTimedTreatments.Size = New System.Drawing.Size(62, 13)
        Me.lblTimedTreatments.TabIndex = 13
        Me.lblTimedTreatments.Text = "Timed Tmts"
        '
        'lblTreatments
        '
        Me.lblTreatments.AutoSize = True
        Me.lblTreatments.Location = New System.Drawing.Point(352, 7)
        Me.lblTreatments.Name = "lblTreatments"
        Me.lblTreatments.Size = New System.Drawing.Size(60, 13)
        Me.lblTreatments.TabIndex = 12
        Me.lblTreatments.Text = "Treatments"
        '
        'txtFirstNote
        '
        Me.txtFirstNote.Enabled = False
        Me.txtFirstNote.Location = New System.Drawing.Point(84, 30)
        Me.txtFirstNote.Mask = "00/00/0000"
        Me.txtFirstNote.Name = "txtFirstNote"
        Me.txtFirstNote.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtFirstNote.Size = New System.Drawing.Size(53, 20)
        Me.txtFirstNote.TabIndex = 11
        Me.txtFirstNote.ValidatingType = GetType(Date)
        '
        'txtFirstVisit
        '
        Me.txtFirstVisit.Enabled = False
        Me.txtFirstVisit.Location = New System.Drawing.Point(84, 4)
        Me.txtFirstVisit.Mask = "00/00/0000"
        Me.txtFirstVisit.Name = "txtFirstVisit"
        Me.txtFirstVisit.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtFirstVisit.Size = New System.Drawing.Size(53, 20)
        Me.txtFirstVisit.TabIndex = 10
        Me.txtFirstVisit.ValidatingType = GetType(Date)
        '
        'lblFirstReport
        '
        Me.lblFirstReport.AutoSize = True
        Me.lblFirstReport.Location = New System.Drawing.Point(15, 33)
        Me.lblFirstReport.Name = "lblFirstReport"
        Me.lblFirstReport.Size = New System.Drawing.Size(61, 13)
        Me.lblFirstReport.TabIndex = 9
        Me.lblFirstReport.Text = "First Report"
        '
        'lblFirstVisit
        '
        Me.lblFirstVisit.AutoSize = True
        Me.lblFirstVisit.Location = New System.Drawing.Point(15, 7)
        Me.lblFirstVisit.Name = "lblFirstVisit"
        Me.lblFirstVisit.Size = New System.Drawing.Size(48, 13)
        Me.lblFirstVisit.TabIndex = 8
        Me.lblFirstVisit.Text = "First Visit"
        '
        'txtLastNote
        '
        Me.txtLastNote.Enabled = False
        Me.txtLastNote.Location = New System.Drawing.Point(215, 30)
        Me.txtLastNote.Mask = "00/00/0000"
        Me.txtLastNote.Name = "txtLastNote"
        Me.txtLastNote.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtLastNote.Size = New System.Drawing.Size(53, 20)
        Me.txtLastNote.TabIndex = 7
        Me.txtLastNote.ValidatingType = GetType(Date)
        '
        'txtLastVisitDate
        '
        Me.txtLastVisitDate.Enabled = False
        Me.txtLastVisitDate.Location = New System.Drawing.Point(215, 4)
        Me.txtLastVisitDate.Mask = "00/00/0000"
        Me.txtLastVisitDate.Name = "txtLastVisitDate"
        Me.txtLastVisitDate.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtLastVisitDate.Size = New System.Drawing.Size(53, 20)
        Me.txtLastVisitDate.TabIndex = 6
        Me.txtLastVisitDate.ValidatingType = GetType(Date)
        '
        'txtNoteCount
        '
        Me.txtNoteCount.Enabled = False
        Me.txtNoteCount.Location = New System.Drawing.Point(315, 30)
        Me.txtNoteCount.Name = "txtNoteCount"
        Me.txtNoteCount.Size = New System.Drawing.Size(29, 20)
        Me.txtNoteCount.TabIndex = 5
        '
        'txtVisitCount
        '
        Me.txtVisitCount.Enabled = False
        Me.txtVisitCount.Location = New System.Drawing.Point(315, 4)
        Me.txtVisitCount.Name = "txtVisitCount"
        Me.txtVisitCount.Size = New System.Drawing.Size(29, 20)
        Me.txtVisitCount.TabIndex = 4
        '
        'lblLastReport
        '
        Me.lblLastReport.AutoSize = True
        Me.lblLastReport.Location = New System.Drawing.Point(146, 33)
        Me.lblLastReport.Name = "lblLastReport"
        Me.lblLastReport.Size = New System.Drawing.Size(62, 13)
        Me.lblLastReport.TabIndex = 3
        Me.lblLastReport.Text = "Last Report"
        '
        'lblLastVisit
        '
        Me.lblLastVisit.AutoSize = True
        Me.lblLastVisit.Location = New System.Drawing.Point(146, 7)
        Me.lblLastVisit.Name = "lblLastVisit"
        Me.lblLastVisit.Size = New System.Drawing.Size(49, 13)
        Me.lblLastVisit.TabIndex = 2
        Me.lblLastVisit.Text = "Last Visit"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.Location = New System.Drawing.Point(273, 33)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(35, 13)
        Me.lblNotes.TabIndex = 1
        Me.lblNotes.Text = "Notes"
        '
        'lblVisits
        '
        Me.lblVisits.AutoSize = True
        Me.lblVisits.Location = New System.Drawing.Point(274, 7)
        Me.lblVisits.Name = "lblVisits"
        Me.lblVisits.Size = New System.Drawing.Size(31, 13)
        Me.lblVisits.TabIndex = 0
        Me.lblVisits.Text = "Visits"
        '
        'txtCaseChiefComplaint
        '
        Me.txtCaseChiefComplaint.EnterMoveNextControl = True
        Me.txtCaseChiefComplaint.Location = New System.Drawing.Point(193, 618)
        Me.txtCaseChiefComplaint.Name = "txtCaseChiefComplaint"
        Me.txtCaseChiefComplaint.Size = New System.Drawing.Size(335, 20)
        Me.txtCaseChiefComplaint.StyleController = Me.LayoutControlCase
        Me.txtCaseChiefComplaint.TabIndex = 24
        '
        'txtCaseDescription
        '
        Me.txtCaseDescription.EnterMoveNextControl = True
        Me.txtCaseDescription.Location = New System.Drawing.Point(532, 20)
        Me.txtCaseDescription.Name = "txtCaseDescription"
        Me.txtCaseDescription.Size = New System.Drawing.Size(468, 20)
        Me.txtCaseDescription.StyleController = Me.LayoutControlCase
        Me.txtCaseDescription.TabIndex = 2
        '
        'txtCaseCoPay
        '
        Me.txtCaseCoPay.EnterMoveNextControl = True
        Me.txtCaseCoPay.Location = New System.Drawing.Point(931, 44)
        Me.txtCaseCoPay.Name = "txtCaseCoPay"
        Me.txtCaseCoPay.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtCaseCoPay.Properties.MaskSettings.Set("mask", "f")
        Me.txtCaseCoPay.Properties.UseMaskAsDisplayFormat = True
        Me.txtCaseCoPay.Size = New System.Drawing.Size(52, 20)
        Me.txtCaseCoPay.StyleController = Me.LayoutControlCase
        Me.txtCaseCoPay.TabIndex = 6
        Me.txtCaseCoPay.Tag = "PATIENT|COPAY"
        '
        'txtCaseCause
        '
        Me.txtCaseCause.EnterMoveNextControl = True
        Me.txtCaseCause.Location = New System.Drawing.Point(689, 618)
        Me.txtCaseCause.Name = "txtCaseCause"
        Me.txtCaseCause.Size = New System.Drawing.Size(433, 20)
        Me.txtCaseCause.StyleController = Me.LayoutControlCase
        Me.txtCaseCause.TabIndex = 25
        '
        'dtpCaseInitialDate
        '
        Me.dtpCaseInitialDate.EditValue = Nothing
        Me.dtpCaseInitialDate.EnterMoveNextControl = True
        Me.dtpCaseInitialDate.Location = New System.Drawing.Point(193, 44)
        Me.dtpCaseInitialDate.Name = "dtpCaseInitialDate"
        EditorButtonImageOptions7.Image = My.Resources.Resources.calendar
        Me.dtpCaseInitialDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.dtpCaseInitialDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCaseInitialDate.Properties.MaskSettings.Set("mask", "d")
        Me.dtpCaseInitialDate.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpCaseInitialDate.Size = New System.Drawing.Size(178, 22)
        Me.dtpCaseInitialDate.StyleController = Me.LayoutControlCase
        Me.dtpCaseInitialDate.TabIndex = 4
        '
        'txtCaseExternalID
        '
        Me.txtCaseExternalID.EnterMoveNextControl = True
    End Sub

End Class
