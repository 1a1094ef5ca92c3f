Partial Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions5 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions6 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.splitTaskDetails.Panel2.Controls.Add(Me.LayoutControlTaskDetails)
        Me.splitTaskDetails.Panel2.Text = "Panel2"
        Me.splitTaskDetails.Size = New System.Drawing.Size(1020, 1034)
        Me.splitTaskDetails.SplitterPosition = 890
        Me.splitTaskDetails.TabIndex = 7

        Me.splitTasksAndResults.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitTasksAndResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitTasksAndResults.Horizontal = False
        Me.splitTasksAndResults.Location = New System.Drawing.Point(0, 0)
        Me.splitTasksAndResults.Name = "splitTasksAndResults"
        Me.splitTasksAndResults.Panel1.Controls.Add(Me.LayoutControlTasks)
        Me.splitTasksAndResults.Panel1.Text = "Panel1"
        Me.splitTasksAndResults.Panel2.Controls.Add(Me.LayoutControlResults)
        Me.splitTasksAndResults.Panel2.Text = "Panel2"
        Me.splitTasksAndResults.Size = New System.Drawing.Size(1014, 1034)
        Me.splitTasksAndResults.SplitterPosition = 492
        Me.splitTasksAndResults.TabIndex = 1

        Me.LayoutControlResults.Controls.Add(Me.GridResults)
        Me.LayoutControlResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlResults.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlResults.Name = "LayoutControlResults"
        Me.LayoutControlResults.Root = Me.lcgResultsRoot
        Me.LayoutControlResults.Size = New System.Drawing.Size(1014, 536)
        Me.LayoutControlResults.TabIndex = 0
        Me.LayoutControlResults.Text = "LayoutControl1"
        '
        'GridResults
        '
        Me.GridResults.Location = New System.Drawing.Point(24, 46)
        Me.GridResults.MainView = Me.ViewResults
        Me.GridResults.Name = "GridResults"
        Me.GridResults.Size = New System.Drawing.Size(966, 466)
        Me.GridResults.TabIndex = 9
        Me.GridResults.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ViewResults})
        '
        'ViewResults
        '
        Me.ViewResults.Appearance.OddRow.BackColor = System.Drawing.Color.AliceBlue
        Me.ViewResults.Appearance.OddRow.Options.UseBackColor = True
        Me.ViewResults.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.ViewResults.GridControl = Me.GridResults
        Me.ViewResults.Name = "ViewResults"
        Me.ViewResults.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.ViewResults.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.ViewResults.OptionsBehavior.Editable = False
        Me.ViewResults.OptionsBehavior.ReadOnly = True
        Me.ViewResults.OptionsSelection.CheckBoxSelectorColumnWidth = 50
        Me.ViewResults.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.ViewResults.OptionsSelection.MultiSelect = True
        Me.ViewResults.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.ViewResults.OptionsView.ShowIndicator = False
        '
        'lcgResultsRoot
        '
        Me.lcgResultsRoot.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgResultsRoot.GroupBordersVisible = False
        Me.lcgResultsRoot.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgResults})
        Me.lcgResultsRoot.Name = "lcgResultsRoot"
        Me.lcgResultsRoot.Size = New System.Drawing.Size(1014, 536)
        Me.lcgResultsRoot.TextVisible = False
        '
        'lcgResults
        '
        Me.lcgResults.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Export To XLS", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Print List", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Transmit", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Check Status", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Print", True, ButtonImageOptions5, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Open Bill", True, ButtonImageOptions6, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgResults.ExpandButtonVisible = True
        Me.lcgResults.ExpandOnDoubleClick = True
        Me.lcgResults.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgResults.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciGridResults})
        Me.lcgResults.Location = New System.Drawing.Point(0, 0)
        Me.lcgResults.Name = "lcgResults"
        Me.lcgResults.Size = New System.Drawing.Size(994, 516)
        Me.lcgResults.Text = "Results"
        '
        'lciGridResults
        '
        Me.lciGridResults.Control = Me.GridResults
        Me.lciGridResults.Location = New System.Drawing.Point(0, 0)
        Me.lciGridResults.Name = "lciGridResults"
        Me.lciGridResults.Size = New System.Drawing.Size(970, 470)
        Me.lciGridResults.TextVisible = False
        '
        'LayoutControlTaskDetails
        '
        Me.LayoutControlTaskDetails.Controls.Add(Me.lstTablesInCustomSQL)
        Me.LayoutControlTaskDetails.Controls.Add(Me.lstTablesInAutoSQL)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtCustomSQL)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtAutoSQL)
        Me.LayoutControlTaskDetails.Controls.Add(Me.splitAdvancedEditFields)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cmdSaveTask)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboCheckPaymentMethod)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluCheckPayerIDFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cmdCancelTask)
        Me.LayoutControlTaskDetails.Controls.Add(Me.dtpFirstBilledTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.dtpFirstBilledFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluPatCat2To)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluPatCat2From)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluPatCat1To)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluPatCat1From)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtClaimBalanceTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtClaimBalanceFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluPatientTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluPatientFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluIns3To)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluIns3From)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluIns2To)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluIns2From)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluIns1To)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluIns1From)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluBillingCat1To)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluBillingCat1From)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboPriClaimStatus)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtTaskDescription)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtAgeTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtAgeFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.dtpLastBilledTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.dtpLastBilledFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.dtpCreatedTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.dtpCreatedFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.dtpDOSTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.dtpDOSFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluBillingCat2To)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluBillingCat2From)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluInsuranceCategory1From)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluInsuranceCategory2From)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluInsuranceCategory3From)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluInsuranceCategory1To)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluInsuranceCategory2To)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluInsuranceCategory3To)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboSecClaimStatus)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboTerClaimStatus)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboInsType1)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboInsType2)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboInsType3)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboInsCatType1)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboInsCatType2)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboInsCatType3)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtTaskNote)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboTaskType)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboAssignTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtCheckNumberFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtCheckAmountFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboCheckPosted)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtCheckAmountTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtCheckNumberTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.sluCheckPayerIDTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtCheckAgeFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtCheckAgeTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.dtpCheckDateFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.dtpCheckDateTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboCheckAgeBy)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cmdTestAutoSQL)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cmdTestSQL3)
        Me.LayoutControlTaskDetails.Controls.Add(Me.ckUseCustomSQL)
        Me.LayoutControlTaskDetails.Controls.Add(Me.ckUseAutoSQL)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cmdCopyAutoSQL)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cmdUnlockAutoSQL)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cmdUnlockSQL3)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cmdCopySQL3)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtPatientBalanceFrom)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboIncludePaidBillings)
        Me.LayoutControlTaskDetails.Controls.Add(Me.ckAfterInsurancePayment)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cmdRefreshAutoTables)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cmdRefreshTablesInCustomSQL)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboTaskGroup)
        Me.LayoutControlTaskDetails.Controls.Add(Me.cboAgeBy)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtPatientBalanceTo)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtPaidInXDays)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtStatementInXDays)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtStatementsSent)
        Me.LayoutControlTaskDetails.Controls.Add(Me.txtVisitsInXDays)
        Me.LayoutControlTaskDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlTaskDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlTaskDetails.Name = "LayoutControlTaskDetails"
        Me.LayoutControlTaskDetails.Root = Me.lcgTaskDetails
        Me.LayoutControlTaskDetails.Size = New System.Drawing.Size(0, 0)
        Me.LayoutControlTaskDetails.TabIndex = 0
        Me.LayoutControlTaskDetails.Text = "LayoutControl1"
        '
        'lstTablesInCustomSQL
        '
        Me.lstTablesInCustomSQL.Location = New System.Drawing.Point(520, 1184)
        Me.lstTablesInCustomSQL.Name = "lstTablesInCustomSQL"
        Me.lstTablesInCustomSQL.Size = New System.Drawing.Size(162, 80)
        Me.lstTablesInCustomSQL.StyleController = Me.LayoutControlTaskDetails
        Me.lstTablesInCustomSQL.TabIndex = 66
        '
        'lstTablesInAutoSQL
        '
        Me.lstTablesInAutoSQL.Location = New System.Drawing.Point(520, 1058)
        Me.lstTablesInAutoSQL.Name = "lstTablesInAutoSQL"
        Me.lstTablesInAutoSQL.Size = New System.Drawing.Size(162, 80)
        Me.lstTablesInAutoSQL.StyleController = Me.LayoutControlTaskDetails
        Me.lstTablesInAutoSQL.TabIndex = 65
        '
        'txtCustomSQL
        '
        Me.txtCustomSQL.Enabled = False
        Me.txtCustomSQL.Location = New System.Drawing.Point(24, 1184)
        Me.txtCustomSQL.Name = "txtCustomSQL"
        Me.txtCustomSQL.Size = New System.Drawing.Size(492, 80)
        Me.txtCustomSQL.TabIndex = 60
        Me.txtCustomSQL.Text = ""
        '
        'txtAutoSQL
        '
        Me.txtAutoSQL.Enabled = False
        Me.txtAutoSQL.Location = New System.Drawing.Point(24, 1058)
        Me.txtAutoSQL.Name = "txtAutoSQL"
        Me.txtAutoSQL.Size = New System.Drawing.Size(492, 80)
        Me.txtAutoSQL.TabIndex = 59
        Me.txtAutoSQL.Text = ""
        '
        'splitAdvancedEditFields
        '
        Me.splitAdvancedEditFields.Collapsed = True
        Me.splitAdvancedEditFields.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitAdvancedEditFields.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.splitAdvancedEditFields.Location = New System.Drawing.Point(24, 838)
        Me.splitAdvancedEditFields.MinimumSize = New System.Drawing.Size(0, 100)
        Me.splitAdvancedEditFields.Name = "splitAdvancedEditFields"
        Me.splitAdvancedEditFields.Panel1.Controls.Add(Me.flxFields)
        Me.splitAdvancedEditFields.Panel1.Text = "Panel1"
        Me.splitAdvancedEditFields.Panel2.Controls.Add(Me.LayoutControlFields)
        Me.splitAdvancedEditFields.Panel2.Text = "Panel2"
        Me.splitAdvancedEditFields.Size = New System.Drawing.Size(658, 156)
        Me.splitAdvancedEditFields.SplitterPosition = 255
        Me.splitAdvancedEditFields.TabIndex = 16
        '
        'flxFields
        '
        Me.flxFields.AllowUserToAddRows = False
        Me.flxFields.AllowUserToDeleteRows = False
        Me.flxFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxFields.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFieldUID, Me.colFieldTable, Me.colFieldName, Me.colFieldDataType, Me.colFieldOperator, Me.colFieldMin, Me.colFieldMax, Me.colFieldDelete})
        Me.flxFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxFields.Location = New System.Drawing.Point(0, 0)
        Me.flxFields.MultiSelect = False
        Me.flxFields.Name = "flxFields"
        Me.flxFields.ReadOnly = True
        Me.flxFields.RowHeadersWidth = 25
        Me.flxFields.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxFields.Size = New System.Drawing.Size(652, 156)
        Me.flxFields.TabIndex = 0
        '
        'colFieldUID
        '
        Me.colFieldUID.HeaderText = "UID"
        Me.colFieldUID.Name = "colFieldUID"
        Me.colFieldUID.ReadOnly = True
        Me.colFieldUID.Visible = False
        '
        'colFieldTable
        '
        Me.colFieldTable.HeaderText = "Table"
        Me.colFieldTable.Name = "colFieldTable"
        Me.colFieldTable.ReadOnly = True
        '
        'colFieldName
        '
        Me.colFieldName.HeaderText = "Field"
        Me.colFieldName.Name = "colFieldName"
        Me.colFieldName.ReadOnly = True
        '
        'colFieldDataType
        '
        Me.colFieldDataType.HeaderText = "DataType"
        Me.colFieldDataType.Name = "colFieldDataType"
        Me.colFieldDataType.ReadOnly = True
        Me.colFieldDataType.Visible = False
        '
        'colFieldOperator
        '
        Me.colFieldOperator.HeaderText = "Is"
        Me.colFieldOperator.Name = "colFieldOperator"
        Me.colFieldOperator.ReadOnly = True
        '
        'colFieldMin
        '
        Me.colFieldMin.HeaderText = "Minimum Value"
        Me.colFieldMin.Name = "colFieldMin"
        Me.colFieldMin.ReadOnly = True
        Me.colFieldMin.Width = 120
        '
        'colFieldMax
        '
        Me.colFieldMax.HeaderText = "Maximum Value"
        Me.colFieldMax.Name = "colFieldMax"
        Me.colFieldMax.ReadOnly = True
        Me.colFieldMax.Width = 120
        '
        'colFieldDelete
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = "Delete"
        Me.colFieldDelete.DefaultCellStyle = DataGridViewCellStyle1
        Me.colFieldDelete.HeaderText = "Delete"
        Me.colFieldDelete.Name = "colFieldDelete"
        Me.colFieldDelete.ReadOnly = True
        Me.colFieldDelete.UseColumnTextForButtonValue = True
        '
        'LayoutControlFields
        '
        Me.LayoutControlFields.Controls.Add(Me.cmdFieldsCancel)
        Me.LayoutControlFields.Controls.Add(Me.cmdFieldsOK)
        Me.LayoutControlFields.Controls.Add(Me.cboTable)
        Me.LayoutControlFields.Controls.Add(Me.cboFields)
        Me.LayoutControlFields.Controls.Add(Me.cboFieldOperator)
        Me.LayoutControlFields.Controls.Add(Me.txtFieldMin)
        Me.LayoutControlFields.Controls.Add(Me.txtFieldMax)
        Me.LayoutControlFields.Controls.Add(Me.dtpMinDate)
        Me.LayoutControlFields.Controls.Add(Me.dtpMaxDate)
        Me.LayoutControlFields.Controls.Add(Me.txtMinAmount)
        Me.LayoutControlFields.Controls.Add(Me.txtMaxAmount)
        Me.LayoutControlFields.Controls.Add(Me.txtMinInt)
        Me.LayoutControlFields.Controls.Add(Me.txtMaxInt)
        Me.LayoutControlFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlFields.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlFields.Name = "LayoutControlFields"
        Me.LayoutControlFields.Root = Me.lcgAdvancedFieldEditors
        Me.LayoutControlFields.Size = New System.Drawing.Size(0, 0)
        Me.LayoutControlFields.TabIndex = 0
        Me.LayoutControlFields.Text = "LayoutControl1"
        '
        'cmdFieldsCancel
        '
        Me.cmdFieldsCancel.Location = New System.Drawing.Point(12, 286)
        Me.cmdFieldsCancel.Name = "cmdFieldsCancel"
        Me.cmdFieldsCancel.Size = New System.Drawing.Size(67, 22)
        Me.cmdFieldsCancel.StyleController = Me.LayoutControlFields
        Me.cmdFieldsCancel.TabIndex = 4
        Me.cmdFieldsCancel.Text = "Cancel"
        '
        'cmdFieldsOK
        '
        Me.cmdFieldsOK.Location = New System.Drawing.Point(83, 286)
        Me.cmdFieldsOK.Name = "cmdFieldsOK"
        Me.cmdFieldsOK.Size = New System.Drawing.Size(67, 22)
        Me.cmdFieldsOK.StyleController = Me.LayoutControlFields
        Me.cmdFieldsOK.TabIndex = 5
        Me.cmdFieldsOK.Text = "OK"
        '
        'cboTable
        '
        Me.cboTable.Location = New System.Drawing.Point(100, 12)
        Me.cboTable.Name = "cboTable"
        Me.cboTable.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTable.Size = New System.Drawing.Size(50, 20)
        Me.cboTable.StyleController = Me.LayoutControlFields
        Me.cboTable.TabIndex = 6
        '
        'cboFields
        '
        Me.cboFields.Location = New System.Drawing.Point(100, 36)
        Me.cboFields.Name = "cboFields"
        Me.cboFields.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFields.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboFields.Size = New System.Drawing.Size(50, 20)
        Me.cboFields.StyleController = Me.LayoutControlFields
        Me.cboFields.TabIndex = 7
        '
        'cboFieldOperator
        '
        Me.cboFieldOperator.Location = New System.Drawing.Point(100, 60)
        Me.cboFieldOperator.Name = "cboFieldOperator"
        Me.cboFieldOperator.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFieldOperator.Properties.Items.AddRange(New Object() {"Equal To", "Not Equal To", "Between", "Not Between", "Greater Than", "Less Than", "In", "Not In"})
        Me.cboFieldOperator.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboFieldOperator.Size = New System.Drawing.Size(50, 20)
        Me.cboFieldOperator.StyleController = Me.LayoutControlFields
        Me.cboFieldOperator.TabIndex = 8
        '
        'txtFieldMin
        '
        Me.txtFieldMin.Location = New System.Drawing.Point(100, 84)
        Me.txtFieldMin.Name = "txtFieldMin"
        Me.txtFieldMin.Size = New System.Drawing.Size(50, 20)
        Me.txtFieldMin.StyleController = Me.LayoutControlFields
        Me.txtFieldMin.TabIndex = 9
        '
        'txtFieldMax
        '
        Me.txtFieldMax.Location = New System.Drawing.Point(100, 108)
        Me.txtFieldMax.Name = "txtFieldMax"
        Me.txtFieldMax.Size = New System.Drawing.Size(50, 20)
        Me.txtFieldMax.StyleController = Me.LayoutControlFields
        Me.txtFieldMax.TabIndex = 10
        '
        'dtpMinDate
        '
        Me.dtpMinDate.EditValue = Nothing
        Me.dtpMinDate.Location = New System.Drawing.Point(100, 132)
        Me.dtpMinDate.Name = "dtpMinDate"
        Me.dtpMinDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpMinDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpMinDate.Size = New System.Drawing.Size(50, 20)
        Me.dtpMinDate.StyleController = Me.LayoutControlFields
        Me.dtpMinDate.TabIndex = 11
        '
        'dtpMaxDate
        '
        Me.dtpMaxDate.EditValue = Nothing
        Me.dtpMaxDate.Location = New System.Drawing.Point(100, 156)
        Me.dtpMaxDate.Name = "dtpMaxDate"
        Me.dtpMaxDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpMaxDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpMaxDate.Size = New System.Drawing.Size(50, 20)
        Me.dtpMaxDate.StyleController = Me.LayoutControlFields
        Me.dtpMaxDate.TabIndex = 12
        '
        'txtMinAmount
        '
        Me.txtMinAmount.Location = New System.Drawing.Point(100, 180)
        Me.txtMinAmount.Name = "txtMinAmount"
        Me.txtMinAmount.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtMinAmount.Properties.MaskSettings.Set("mask", "f")
        Me.txtMinAmount.Size = New System.Drawing.Size(50, 20)
        Me.txtMinAmount.StyleController = Me.LayoutControlFields
        Me.txtMinAmount.TabIndex = 13
        '
        'txtMaxAmount
        '
        Me.txtMaxAmount.Location = New System.Drawing.Point(100, 204)
        Me.txtMaxAmount.Name = "txtMaxAmount"
        Me.txtMaxAmount.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtMaxAmount.Properties.MaskSettings.Set("mask", "f")
        Me.txtMaxAmount.Size = New System.Drawing.Size(50, 20)
        Me.txtMaxAmount.StyleController = Me.LayoutControlFields
        Me.txtMaxAmount.TabIndex = 14
        '
        'txtMinInt
        '
        Me.txtMinInt.Location = New System.Drawing.Point(100, 228)
        Me.txtMinInt.Name = "txtMinInt"
        Me.txtMinInt.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtMinInt.Properties.MaskSettings.Set("mask", "n0")
        Me.txtMinInt.Size = New System.Drawing.Size(50, 20)
        Me.txtMinInt.StyleController = Me.LayoutControlFields
        Me.txtMinInt.TabIndex = 15
        '
        'txtMaxInt
        '
        Me.txtMaxInt.Location = New System.Drawing.Point(100, 252)
        Me.txtMaxInt.Name = "txtMaxInt"
        Me.txtMaxInt.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtMaxInt.Properties.MaskSettings.Set("mask", "n0")
        Me.txtMaxInt.Size = New System.Drawing.Size(50, 20)
        Me.txtMaxInt.StyleController = Me.LayoutControlFields
        Me.txtMaxInt.TabIndex = 16
        '
        'lcgAdvancedFieldEditors
        '
        Me.lcgAdvancedFieldEditors.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgAdvancedFieldEditors.GroupBordersVisible = False
        Me.lcgAdvancedFieldEditors.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciTablesReferenced, Me.lciFields, Me.lciFieldsIs, Me.lciMinValue, Me.lciFieldsCancel, Me.lciFieldsOK, Me.EmptySpaceItemInFields, Me.lciMaxDate, Me.lciMinDate, Me.lciMinAmount, Me.lciMaxAmount, Me.lciMinInt, Me.lciMaxInt, Me.lciMaxValue})
        Me.lcgAdvancedFieldEditors.Name = "lcgAdvancedFieldEditors"
        Me.lcgAdvancedFieldEditors.Size = New System.Drawing.Size(162, 320)
        Me.lcgAdvancedFieldEditors.TextVisible = False
        '
        'lciTablesReferenced
        '
        Me.lciTablesReferenced.Control = Me.cboTable
        Me.lciTablesReferenced.Location = New System.Drawing.Point(0, 0)
        Me.lciTablesReferenced.Name = "lciTablesReferenced"
        Me.lciTablesReferenced.Size = New System.Drawing.Size(142, 24)
        Me.lciTablesReferenced.Text = "Table"
        Me.lciTablesReferenced.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciFields
        '
        Me.lciFields.Control = Me.cboFields
        Me.lciFields.Location = New System.Drawing.Point(0, 24)
        Me.lciFields.Name = "lciFields"
        Me.lciFields.Size = New System.Drawing.Size(142, 24)
        Me.lciFields.Text = "Field"
        Me.lciFields.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciFieldsIs
        '
        Me.lciFieldsIs.Control = Me.cboFieldOperator
        Me.lciFieldsIs.Location = New System.Drawing.Point(0, 48)
        Me.lciFieldsIs.Name = "lciFieldsIs"
        Me.lciFieldsIs.Size = New System.Drawing.Size(142, 24)
        Me.lciFieldsIs.Text = "Is"
        Me.lciFieldsIs.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciMinValue
        '
        Me.lciMinValue.Control = Me.txtFieldMin
        Me.lciMinValue.Location = New System.Drawing.Point(0, 72)
        Me.lciMinValue.Name = "lciMinValue"
        Me.lciMinValue.Size = New System.Drawing.Size(142, 24)
        Me.lciMinValue.Text = "Minimum Value"
        Me.lciMinValue.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciFieldsCancel
        '
        Me.lciFieldsCancel.Control = Me.cmdFieldsCancel
        Me.lciFieldsCancel.Location = New System.Drawing.Point(0, 274)
        Me.lciFieldsCancel.Name = "lciFieldsCancel"
        Me.lciFieldsCancel.Size = New System.Drawing.Size(71, 26)
        Me.lciFieldsCancel.TextVisible = False
        '
        'lciFieldsOK
        '
        Me.lciFieldsOK.Control = Me.cmdFieldsOK
        Me.lciFieldsOK.Location = New System.Drawing.Point(71, 274)
        Me.lciFieldsOK.Name = "lciFieldsOK"
        Me.lciFieldsOK.Size = New System.Drawing.Size(71, 26)
        Me.lciFieldsOK.TextVisible = False
        '
        'EmptySpaceItemInFields
        '
        Me.EmptySpaceItemInFields.Location = New System.Drawing.Point(0, 264)
        Me.EmptySpaceItemInFields.Name = "EmptySpaceItemInFields"
        Me.EmptySpaceItemInFields.Size = New System.Drawing.Size(142, 10)
        '
        'lciMaxDate
        '
        Me.lciMaxDate.Control = Me.dtpMaxDate
        Me.lciMaxDate.Location = New System.Drawing.Point(0, 144)
        Me.lciMaxDate.Name = "lciMaxDate"
        Me.lciMaxDate.Size = New System.Drawing.Size(142, 24)
        Me.lciMaxDate.Text = "Maximum Date"
        Me.lciMaxDate.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciMinDate
        '
        Me.lciMinDate.Control = Me.dtpMinDate
        Me.lciMinDate.Location = New System.Drawing.Point(0, 120)
        Me.lciMinDate.Name = "lciMinDate"
        Me.lciMinDate.Size = New System.Drawing.Size(142, 24)
        Me.lciMinDate.Text = "Minimum Date"
        Me.lciMinDate.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciMinAmount
        '
        Me.lciMinAmount.Control = Me.txtMinAmount
        Me.lciMinAmount.Location = New System.Drawing.Point(0, 168)
        Me.lciMinAmount.Name = "lciMinAmount"
        Me.lciMinAmount.Size = New System.Drawing.Size(142, 24)
        Me.lciMinAmount.Text = "Minimum Amount"
        Me.lciMinAmount.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciMaxAmount
        '
        Me.lciMaxAmount.Control = Me.txtMaxAmount
        Me.lciMaxAmount.Location = New System.Drawing.Point(0, 192)
        Me.lciMaxAmount.Name = "lciMaxAmount"
        Me.lciMaxAmount.Size = New System.Drawing.Size(142, 24)
        Me.lciMaxAmount.Text = "Maximum Amount"
        Me.lciMaxAmount.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciMinInt
        '
        Me.lciMinInt.Control = Me.txtMinInt
        Me.lciMinInt.Location = New System.Drawing.Point(0, 216)
        Me.lciMinInt.Name = "lciMinInt"
        Me.lciMinInt.Size = New System.Drawing.Size(142, 24)
        Me.lciMinInt.Text = "Minimum Number"
        Me.lciMinInt.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciMaxInt
        '
        Me.lciMaxInt.Control = Me.txtMaxInt
        Me.lciMaxInt.Location = New System.Drawing.Point(0, 240)
        Me.lciMaxInt.Name = "lciMaxInt"
        Me.lciMaxInt.Size = New System.Drawing.Size(142, 24)
        Me.lciMaxInt.Text = "Maximum Number"
        Me.lciMaxInt.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciMaxValue
        '
        Me.lciMaxValue.Control = Me.txtFieldMax
        Me.lciMaxValue.Location = New System.Drawing.Point(0, 96)
        Me.lciMaxValue.Name = "lciMaxValue"
        Me.lciMaxValue.Size = New System.Drawing.Size(142, 24)
        Me.lciMaxValue.Text = "Maximum Value"
        Me.lciMaxValue.TextSize = New System.Drawing.Size(84, 13)
        '
        'cmdSaveTask
        '
        Me.cmdSaveTask.Location = New System.Drawing.Point(333, 1306)
        Me.cmdSaveTask.Name = "cmdSaveTask"
        Me.cmdSaveTask.Size = New System.Drawing.Size(361, 22)
        Me.cmdSaveTask.StyleController = Me.LayoutControlTaskDetails
        Me.cmdSaveTask.TabIndex = 58
        Me.cmdSaveTask.Text = "Save Task"
        '
        'cboCheckPaymentMethod
        '
        Me.cboCheckPaymentMethod.EditValue = ""
        Me.cboCheckPaymentMethod.Location = New System.Drawing.Point(472, 608)
        Me.cboCheckPaymentMethod.Name = "cboCheckPaymentMethod"
        Me.cboCheckPaymentMethod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCheckPaymentMethod.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("ACH", "ACH - EFT Payment"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("BOP", "BOP - Financial Institution"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("CHK", "CHK - Check"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("FWT", "FWT - Federal Reserve Wire Xfer"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("NON", "NON - Non Payment")})
        Me.cboCheckPaymentMethod.Size = New System.Drawing.Size(210, 20)
        Me.cboCheckPaymentMethod.StyleController = Me.LayoutControlTaskDetails
        Me.cboCheckPaymentMethod.TabIndex = 54
        '
        'sluCheckPayerIDFrom
        '
        Me.sluCheckPayerIDFrom.EditValue = ""
        Me.sluCheckPayerIDFrom.Location = New System.Drawing.Point(472, 560)
        Me.sluCheckPayerIDFrom.Name = "sluCheckPayerIDFrom"
        Me.sluCheckPayerIDFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluCheckPayerIDFrom.Properties.NullText = ""
        Me.sluCheckPayerIDFrom.Properties.PopupView = Me.SearchLookUpEdit1View
        Me.sluCheckPayerIDFrom.Size = New System.Drawing.Size(77, 20)
        Me.sluCheckPayerIDFrom.StyleController = Me.LayoutControlTaskDetails
        Me.sluCheckPayerIDFrom.TabIndex = 51
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'cmdCancelTask
        '
        Me.cmdCancelTask.Location = New System.Drawing.Point(12, 1306)
        Me.cmdCancelTask.Name = "cmdCancelTask"
        Me.cmdCancelTask.Size = New System.Drawing.Size(317, 22)
        Me.cmdCancelTask.StyleController = Me.LayoutControlTaskDetails
        Me.cmdCancelTask.TabIndex = 57
        Me.cmdCancelTask.Text = "Cancel"
        '
        'dtpFirstBilledTo
        '
        Me.dtpFirstBilledTo.EditValue = Nothing
        Me.dtpFirstBilledTo.Location = New System.Drawing.Point(564, 232)
        Me.dtpFirstBilledTo.Name = "dtpFirstBilledTo"
        Me.dtpFirstBilledTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFirstBilledTo.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFirstBilledTo.Size = New System.Drawing.Size(118, 20)
        Me.dtpFirstBilledTo.StyleController = Me.LayoutControlTaskDetails
        Me.dtpFirstBilledTo.TabIndex = 43
        '
        'dtpFirstBilledFrom
        '
        Me.dtpFirstBilledFrom.EditValue = Nothing
        Me.dtpFirstBilledFrom.Location = New System.Drawing.Point(472, 232)
        Me.dtpFirstBilledFrom.Name = "dtpFirstBilledFrom"
        Me.dtpFirstBilledFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFirstBilledFrom.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFirstBilledFrom.Size = New System.Drawing.Size(71, 20)
        Me.dtpFirstBilledFrom.StyleController = Me.LayoutControlTaskDetails
        Me.dtpFirstBilledFrom.TabIndex = 42
        '
        'sluPatCat2To
        '
        Me.sluPatCat2To.EditValue = ""
        Me.sluPatCat2To.EnterMoveNextControl = True
        Me.sluPatCat2To.Location = New System.Drawing.Point(225, 208)
        Me.sluPatCat2To.Name = "sluPatCat2To"
        Me.sluPatCat2To.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluPatCat2To.Properties.NullText = ""
        Me.sluPatCat2To.Properties.PopupView = Me.viewPatCat2To
        Me.sluPatCat2To.Size = New System.Drawing.Size(92, 20)
        Me.sluPatCat2To.StyleController = Me.LayoutControlTaskDetails
        Me.sluPatCat2To.TabIndex = 34
        '
        'viewPatCat2To
        '
        Me.viewPatCat2To.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewPatCat2To.Name = "viewPatCat2To"
        Me.viewPatCat2To.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewPatCat2To.OptionsView.ShowGroupPanel = False
        '
        'sluPatCat2From
        '
        Me.sluPatCat2From.EditValue = ""
        Me.sluPatCat2From.EnterMoveNextControl = True
        Me.sluPatCat2From.Location = New System.Drawing.Point(151, 208)
        Me.sluPatCat2From.Name = "sluPatCat2From"
        Me.sluPatCat2From.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.sluPatCat2From.Properties.NullText = ""
        Me.sluPatCat2From.Properties.PopupView = Me.viewPatCat2From
        Me.sluPatCat2From.Size = New System.Drawing.Size(53, 20)
        Me.sluPatCat2From.StyleController = Me.LayoutControlTaskDetails
        Me.sluPatCat2From.TabIndex = 33
        '
        'viewPatCat2From
        '
        Me.viewPatCat2From.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.viewPatCat2From.Name = "viewPatCat2From"
        Me.viewPatCat2From.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewPatCat2From.OptionsView.ShowGroupPanel = False
        '
        'sluPatCat1To
        '
        Me.sluPatCat1To.EditValue = ""
        Me.sluPatCat1To.EnterMoveNextControl = True

    End Sub
End Class
