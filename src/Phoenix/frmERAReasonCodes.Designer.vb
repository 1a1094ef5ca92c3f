<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmERAReasonCodes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmERAReasonCodes))
        Me.splitERAReasonCodes = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gridReasonCodes = New DevExpress.XtraGrid.GridControl()
        Me.viewReasonCodes = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.tbrTop = New System.Windows.Forms.ToolStrip()
        Me.cmdDeleteReasonCode = New System.Windows.Forms.ToolStripButton()
        Me.cmdEditReasonCode = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddReasonCode = New System.Windows.Forms.ToolStripButton()
        Me.LayoutControlReasonCodeDetails = New DevExpress.XtraLayout.LayoutControl()
        Me.tbrExceptions = New System.Windows.Forms.ToolStrip()
        Me.cmdSaveExceptions = New System.Windows.Forms.ToolStripButton()
        Me.cmdDeleteException = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddException = New System.Windows.Forms.ToolStripButton()
        Me.gridExceptions = New DevExpress.XtraGrid.GridControl()
        Me.viewExceptions = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.linkWPC = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lupCategoryCode1 = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupCategoryCode2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.lupTransactionCode = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtReasonCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtGroupCodeDefinition = New DevExpress.XtraEditors.TextEdit()
        Me.txtOfficialDescription = New DevExpress.XtraEditors.MemoEdit()
        Me.txtShortDescription = New DevExpress.XtraEditors.TextEdit()
        Me.cboReasonCodePaymentAction = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboReasonCodeAdjAction = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckPrintOnStatement = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabsReasonCodeDetails = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.lcgReasonCodeDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciQCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciGroupCodeDefinition = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWPCLink = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciOfficialDescription = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciShortDescription = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultPaymentAction = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDefaultAdjustmentAction = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPrintOnStatement = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPreferredTransactionCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCategoryCode1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblUID = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lciCategoryCode2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgExceptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTbrExceptions = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.splitERAReasonCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitERAReasonCodes.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitERAReasonCodes.Panel1.SuspendLayout()
        CType(Me.splitERAReasonCodes.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitERAReasonCodes.Panel2.SuspendLayout()
        Me.splitERAReasonCodes.SuspendLayout()
        CType(Me.gridReasonCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewReasonCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrTop.SuspendLayout()
        CType(Me.LayoutControlReasonCodeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlReasonCodeDetails.SuspendLayout()
        Me.tbrExceptions.SuspendLayout()
        CType(Me.gridExceptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewExceptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupCategoryCode1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupCategoryCode2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupTransactionCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReasonCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupCodeDefinition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOfficialDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShortDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReasonCodePaymentAction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReasonCodeAdjAction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPrintOnStatement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabsReasonCodeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgReasonCodeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGroupCodeDefinition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWPCLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciOfficialDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciShortDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultPaymentAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDefaultAdjustmentAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPrintOnStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPreferredTransactionCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCategoryCode1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCategoryCode2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgExceptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTbrExceptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'splitERAReasonCodes
        '
        Me.splitERAReasonCodes.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitERAReasonCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitERAReasonCodes.Horizontal = False
        Me.splitERAReasonCodes.Location = New System.Drawing.Point(0, 0)
        Me.splitERAReasonCodes.Name = "splitERAReasonCodes"
        '
        'splitERAReasonCodes.Panel1
        '
        Me.splitERAReasonCodes.Panel1.Controls.Add(Me.gridReasonCodes)
        Me.splitERAReasonCodes.Panel1.Controls.Add(Me.tbrTop)
        Me.splitERAReasonCodes.Panel1.Text = "Panel1"
        '
        'splitERAReasonCodes.Panel2
        '
        Me.splitERAReasonCodes.Panel2.Controls.Add(Me.LayoutControlReasonCodeDetails)
        Me.splitERAReasonCodes.Panel2.Text = "Panel2"
        Me.splitERAReasonCodes.Size = New System.Drawing.Size(1053, 913)
        Me.splitERAReasonCodes.SplitterPosition = 547
        Me.splitERAReasonCodes.TabIndex = 0
        '
        'gridReasonCodes
        '
        Me.gridReasonCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridReasonCodes.Location = New System.Drawing.Point(0, 25)
        Me.gridReasonCodes.MainView = Me.viewReasonCodes
        Me.gridReasonCodes.Name = "gridReasonCodes"
        Me.gridReasonCodes.Size = New System.Drawing.Size(1053, 522)
        Me.gridReasonCodes.TabIndex = 0
        Me.gridReasonCodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewReasonCodes})
        '
        'viewReasonCodes
        '
        Me.viewReasonCodes.GridControl = Me.gridReasonCodes
        Me.viewReasonCodes.Name = "viewReasonCodes"
        Me.viewReasonCodes.OptionsBehavior.Editable = False
        Me.viewReasonCodes.OptionsBehavior.ReadOnly = True
        Me.viewReasonCodes.OptionsFind.AlwaysVisible = True
        Me.viewReasonCodes.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
        Me.viewReasonCodes.OptionsFind.Condition = DevExpress.Data.Filtering.FilterCondition.Contains
        Me.viewReasonCodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewReasonCodes.OptionsView.RowAutoHeight = True
        Me.viewReasonCodes.OptionsView.ShowGroupPanel = False
        '
        'tbrTop
        '
        Me.tbrTop.AutoSize = False
        Me.tbrTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdDeleteReasonCode, Me.cmdEditReasonCode, Me.cmdAddReasonCode})
        Me.tbrTop.Location = New System.Drawing.Point(0, 0)
        Me.tbrTop.Name = "tbrTop"
        Me.tbrTop.Size = New System.Drawing.Size(1053, 25)
        Me.tbrTop.TabIndex = 20
        '
        'cmdDeleteReasonCode
        '
        Me.cmdDeleteReasonCode.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdDeleteReasonCode.Image = My.Resources.Resources.delete
        Me.cmdDeleteReasonCode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteReasonCode.Name = "cmdDeleteReasonCode"
        Me.cmdDeleteReasonCode.Size = New System.Drawing.Size(60, 22)
        Me.cmdDeleteReasonCode.Text = "Delete"
        '
        'cmdEditReasonCode
        '
        Me.cmdEditReasonCode.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdEditReasonCode.Image = My.Resources.Resources.edit_32x32
        Me.cmdEditReasonCode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEditReasonCode.Name = "cmdEditReasonCode"
        Me.cmdEditReasonCode.Size = New System.Drawing.Size(47, 22)
        Me.cmdEditReasonCode.Text = "Edit"
        '
        'cmdAddReasonCode
        '
        Me.cmdAddReasonCode.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAddReasonCode.Image = My.Resources.Resources.add
        Me.cmdAddReasonCode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddReasonCode.Name = "cmdAddReasonCode"
        Me.cmdAddReasonCode.Size = New System.Drawing.Size(49, 22)
        Me.cmdAddReasonCode.Text = "Add"
        '
        'LayoutControlReasonCodeDetails
        '
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.tbrExceptions)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.gridExceptions)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.linkWPC)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.lupCategoryCode1)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.lupCategoryCode2)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.lupTransactionCode)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.txtReasonCode)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.txtGroupCodeDefinition)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.txtOfficialDescription)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.txtShortDescription)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.cboReasonCodePaymentAction)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.cboReasonCodeAdjAction)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.ckPrintOnStatement)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.cmdCancel)
        Me.LayoutControlReasonCodeDetails.Controls.Add(Me.cmdSave)
        Me.LayoutControlReasonCodeDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlReasonCodeDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlReasonCodeDetails.Name = "LayoutControlReasonCodeDetails"
        Me.LayoutControlReasonCodeDetails.Root = Me.Root
        Me.LayoutControlReasonCodeDetails.Size = New System.Drawing.Size(1053, 360)
        Me.LayoutControlReasonCodeDetails.TabIndex = 0
        Me.LayoutControlReasonCodeDetails.Text = "LayoutControl1"
        '
        'tbrExceptions
        '
        Me.tbrExceptions.AutoSize = False
        Me.tbrExceptions.Dock = System.Windows.Forms.DockStyle.None
        Me.tbrExceptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSaveExceptions, Me.cmdDeleteException, Me.cmdAddException})
        Me.tbrExceptions.Location = New System.Drawing.Point(24, 46)
        Me.tbrExceptions.Name = "tbrExceptions"
        Me.tbrExceptions.Size = New System.Drawing.Size(1005, 26)
        Me.tbrExceptions.TabIndex = 19
        '
        'cmdSaveExceptions
        '
        Me.cmdSaveExceptions.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSaveExceptions.Enabled = False
        Me.cmdSaveExceptions.Image = CType(resources.GetObject("cmdSaveExceptions.Image"), System.Drawing.Image)
        Me.cmdSaveExceptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSaveExceptions.Name = "cmdSaveExceptions"
        Me.cmdSaveExceptions.Size = New System.Drawing.Size(51, 23)
        Me.cmdSaveExceptions.Text = "Save"
        '
        'cmdDeleteException
        '
        Me.cmdDeleteException.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdDeleteException.Image = My.Resources.Resources.delete
        Me.cmdDeleteException.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteException.Name = "cmdDeleteException"
        Me.cmdDeleteException.Size = New System.Drawing.Size(60, 23)
        Me.cmdDeleteException.Text = "Delete"
        '
        'cmdAddException
        '
        Me.cmdAddException.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAddException.Image = My.Resources.Resources.add
        Me.cmdAddException.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddException.Name = "cmdAddException"
        Me.cmdAddException.Size = New System.Drawing.Size(49, 23)
        Me.cmdAddException.Text = "Add"
        '
        'gridExceptions
        '
        Me.gridExceptions.Location = New System.Drawing.Point(24, 76)
        Me.gridExceptions.MainView = Me.viewExceptions
        Me.gridExceptions.Name = "gridExceptions"
        Me.gridExceptions.Size = New System.Drawing.Size(1005, 234)
        Me.gridExceptions.TabIndex = 18
        Me.gridExceptions.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewExceptions})
        '
        'viewExceptions
        '
        Me.viewExceptions.GridControl = Me.gridExceptions
        Me.viewExceptions.Name = "viewExceptions"
        Me.viewExceptions.OptionsView.ShowGroupPanel = False
        '
        'linkWPC
        '
        Me.linkWPC.Location = New System.Drawing.Point(161, 70)
        Me.linkWPC.Name = "linkWPC"
        Me.linkWPC.Size = New System.Drawing.Size(868, 13)
        Me.linkWPC.StyleController = Me.LayoutControlReasonCodeDetails
        Me.linkWPC.TabIndex = 15
        Me.linkWPC.Text = "Official descriptions for claim adjustment reason codes can be found on the web a" & _
    "t wpc-edi.com. You can go there by clicking here"
        '
        'lupCategoryCode1
        '
        Me.lupCategoryCode1.EnterMoveNextControl = True
        Me.lupCategoryCode1.Location = New System.Drawing.Point(478, 290)
        Me.lupCategoryCode1.Name = "lupCategoryCode1"
        Me.lupCategoryCode1.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupCategoryCode1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCategoryCode1.Properties.NullText = ""
        Me.lupCategoryCode1.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupCategoryCode1.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupCategoryCode1.Size = New System.Drawing.Size(205, 20)
        Me.lupCategoryCode1.StyleController = Me.LayoutControlReasonCodeDetails
        Me.lupCategoryCode1.TabIndex = 13
        '
        'lupCategoryCode2
        '
        Me.lupCategoryCode2.EnterMoveNextControl = True
        Me.lupCategoryCode2.Location = New System.Drawing.Point(824, 290)
        Me.lupCategoryCode2.Name = "lupCategoryCode2"
        Me.lupCategoryCode2.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupCategoryCode2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupCategoryCode2.Properties.NullText = ""
        Me.lupCategoryCode2.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupCategoryCode2.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupCategoryCode2.Size = New System.Drawing.Size(205, 20)
        Me.lupCategoryCode2.StyleController = Me.LayoutControlReasonCodeDetails
        Me.lupCategoryCode2.TabIndex = 12
        '
        'lupTransactionCode
        '
        Me.lupTransactionCode.EnterMoveNextControl = True
        Me.lupTransactionCode.Location = New System.Drawing.Point(161, 290)
        Me.lupTransactionCode.Name = "lupTransactionCode"
        Me.lupTransactionCode.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupTransactionCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupTransactionCode.Properties.NullText = ""
        Me.lupTransactionCode.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupTransactionCode.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupTransactionCode.Size = New System.Drawing.Size(176, 20)
        Me.lupTransactionCode.StyleController = Me.LayoutControlReasonCodeDetails
        Me.lupTransactionCode.TabIndex = 11
        '
        'txtReasonCode
        '
        Me.txtReasonCode.EnterMoveNextControl = True
        Me.txtReasonCode.Location = New System.Drawing.Point(161, 46)
        Me.txtReasonCode.Name = "txtReasonCode"
        Me.txtReasonCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReasonCode.Size = New System.Drawing.Size(198, 20)
        Me.txtReasonCode.StyleController = Me.LayoutControlReasonCodeDetails
        Me.txtReasonCode.TabIndex = 4
        '
        'txtGroupCodeDefinition
        '
        Me.txtGroupCodeDefinition.Location = New System.Drawing.Point(500, 46)
        Me.txtGroupCodeDefinition.Name = "txtGroupCodeDefinition"
        Me.txtGroupCodeDefinition.Properties.ReadOnly = True
        Me.txtGroupCodeDefinition.Size = New System.Drawing.Size(392, 20)
        Me.txtGroupCodeDefinition.StyleController = Me.LayoutControlReasonCodeDetails
        Me.txtGroupCodeDefinition.TabIndex = 6
        '
        'txtOfficialDescription
        '
        Me.txtOfficialDescription.EnterMoveNextControl = True
        Me.txtOfficialDescription.Location = New System.Drawing.Point(161, 87)
        Me.txtOfficialDescription.Name = "txtOfficialDescription"
        Me.txtOfficialDescription.Size = New System.Drawing.Size(868, 103)
        Me.txtOfficialDescription.StyleController = Me.LayoutControlReasonCodeDetails
        Me.txtOfficialDescription.TabIndex = 7
        '
        'txtShortDescription
        '
        Me.txtShortDescription.EnterMoveNextControl = True
        Me.txtShortDescription.Location = New System.Drawing.Point(161, 194)
        Me.txtShortDescription.Name = "txtShortDescription"
        Me.txtShortDescription.Properties.MaxLength = 40
        Me.txtShortDescription.Size = New System.Drawing.Size(868, 20)
        Me.txtShortDescription.StyleController = Me.LayoutControlReasonCodeDetails
        Me.txtShortDescription.TabIndex = 8
        '
        'cboReasonCodePaymentAction
        '
        Me.cboReasonCodePaymentAction.EnterMoveNextControl = True
        Me.cboReasonCodePaymentAction.Location = New System.Drawing.Point(161, 218)
        Me.cboReasonCodePaymentAction.Name = "cboReasonCodePaymentAction"
        Me.cboReasonCodePaymentAction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReasonCodePaymentAction.Properties.Items.AddRange(New Object() {"Leave Insurance Payments as Payments in Full", "Post all payments on this bill as Partial Payments", "Do not post any of the Payments"})
        Me.cboReasonCodePaymentAction.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboReasonCodePaymentAction.Size = New System.Drawing.Size(868, 20)
        Me.cboReasonCodePaymentAction.StyleController = Me.LayoutControlReasonCodeDetails
        Me.cboReasonCodePaymentAction.TabIndex = 9
        '
        'cboReasonCodeAdjAction
        '
        Me.cboReasonCodeAdjAction.EnterMoveNextControl = True
        Me.cboReasonCodeAdjAction.Location = New System.Drawing.Point(161, 242)
        Me.cboReasonCodeAdjAction.Name = "cboReasonCodeAdjAction"
        Me.cboReasonCodeAdjAction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReasonCodeAdjAction.Properties.Items.AddRange(New Object() {"Post the code as an adjusment using Write off Code 1", "Post the code as an adjustment using Write off Code 2", "Post the code as a separate line item using Note Code 1", "Post the code as a separate line item using Note Code 2", "Post the Note for this code on the payment line if available, or use Note Code 1", "Post the Note for this code on the payment line if available, or use Note Code 2", "Post the Note for this code on the charge line if available, or use Note Code 1", "Post the Note for this code on the charge line if available, or use Note Code 2", "Display on screen but do not post"})
        Me.cboReasonCodeAdjAction.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboReasonCodeAdjAction.Size = New System.Drawing.Size(868, 20)
        Me.cboReasonCodeAdjAction.StyleController = Me.LayoutControlReasonCodeDetails
        Me.cboReasonCodeAdjAction.TabIndex = 10
        '
        'ckPrintOnStatement
        '
        Me.ckPrintOnStatement.EnterMoveNextControl = True
        Me.ckPrintOnStatement.Location = New System.Drawing.Point(24, 266)
        Me.ckPrintOnStatement.Name = "ckPrintOnStatement"
        Me.ckPrintOnStatement.Properties.Caption = "Print On Statement"
        Me.ckPrintOnStatement.Size = New System.Drawing.Size(1005, 20)
        Me.ckPrintOnStatement.StyleController = Me.LayoutControlReasonCodeDetails
        Me.ckPrintOnStatement.TabIndex = 14
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(12, 326)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(512, 22)
        Me.cmdCancel.StyleController = Me.LayoutControlReasonCodeDetails
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(528, 326)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(513, 22)
        Me.cmdSave.StyleController = Me.LayoutControlReasonCodeDetails
        Me.cmdSave.TabIndex = 17
        Me.cmdSave.Text = "Save"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem3, Me.tabsReasonCodeDetails})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(1053, 360)
        Me.Root.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cmdCancel
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 314)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(516, 26)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cmdSave
        Me.LayoutControlItem3.Location = New System.Drawing.Point(516, 314)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(517, 26)
        Me.LayoutControlItem3.TextVisible = False
        '
        'tabsReasonCodeDetails
        '
        Me.tabsReasonCodeDetails.Location = New System.Drawing.Point(0, 0)
        Me.tabsReasonCodeDetails.Name = "tabsReasonCodeDetails"
        Me.tabsReasonCodeDetails.SelectedTabPage = Me.lcgExceptions
        Me.tabsReasonCodeDetails.Size = New System.Drawing.Size(1033, 314)
        Me.tabsReasonCodeDetails.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgReasonCodeDetails, Me.lcgExceptions})
        '
        'lcgReasonCodeDetails
        '
        Me.lcgReasonCodeDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciQCode, Me.lciGroupCodeDefinition, Me.lciWPCLink, Me.lciOfficialDescription, Me.lciShortDescription, Me.lciDefaultPaymentAction, Me.lciDefaultAdjustmentAction, Me.lciPrintOnStatement, Me.lciPreferredTransactionCode, Me.lciCategoryCode1, Me.lblUID, Me.lciCategoryCode2})
        Me.lcgReasonCodeDetails.Location = New System.Drawing.Point(0, 0)
        Me.lcgReasonCodeDetails.Name = "lcgReasonCodeDetails"
        Me.lcgReasonCodeDetails.Size = New System.Drawing.Size(1009, 268)
        Me.lcgReasonCodeDetails.Text = "Reason Code Details"
        '
        'lciQCode
        '
        Me.lciQCode.Control = Me.txtReasonCode
        Me.lciQCode.Location = New System.Drawing.Point(0, 0)
        Me.lciQCode.Name = "lciQCode"
        Me.lciQCode.Size = New System.Drawing.Size(339, 24)
        Me.lciQCode.Text = "Remark Code"
        Me.lciQCode.TextSize = New System.Drawing.Size(133, 13)
        '
        'lciGroupCodeDefinition
        '
        Me.lciGroupCodeDefinition.Control = Me.txtGroupCodeDefinition
        Me.lciGroupCodeDefinition.Location = New System.Drawing.Point(339, 0)
        Me.lciGroupCodeDefinition.Name = "lciGroupCodeDefinition"
        Me.lciGroupCodeDefinition.Size = New System.Drawing.Size(533, 24)
        Me.lciGroupCodeDefinition.Text = "Group Code Definition"
        Me.lciGroupCodeDefinition.TextSize = New System.Drawing.Size(133, 13)
        '
        'lciWPCLink
        '
        Me.lciWPCLink.Control = Me.linkWPC
        Me.lciWPCLink.Location = New System.Drawing.Point(0, 24)
        Me.lciWPCLink.Name = "lciWPCLink"
        Me.lciWPCLink.Size = New System.Drawing.Size(1009, 17)
        Me.lciWPCLink.Text = " "
        Me.lciWPCLink.TextSize = New System.Drawing.Size(133, 13)
        '
        'lciOfficialDescription
        '
        Me.lciOfficialDescription.Control = Me.txtOfficialDescription
        Me.lciOfficialDescription.Location = New System.Drawing.Point(0, 41)
        Me.lciOfficialDescription.Name = "lciOfficialDescription"
        Me.lciOfficialDescription.Size = New System.Drawing.Size(1009, 107)
        Me.lciOfficialDescription.Text = "Official Description"
        Me.lciOfficialDescription.TextSize = New System.Drawing.Size(133, 13)
        '
        'lciShortDescription
        '
        Me.lciShortDescription.Control = Me.txtShortDescription
        Me.lciShortDescription.Location = New System.Drawing.Point(0, 148)
        Me.lciShortDescription.Name = "lciShortDescription"
        Me.lciShortDescription.Size = New System.Drawing.Size(1009, 24)
        Me.lciShortDescription.Text = "Short Description"
        Me.lciShortDescription.TextSize = New System.Drawing.Size(133, 13)
        '
        'lciDefaultPaymentAction
        '
        Me.lciDefaultPaymentAction.Control = Me.cboReasonCodePaymentAction
        Me.lciDefaultPaymentAction.Location = New System.Drawing.Point(0, 172)
        Me.lciDefaultPaymentAction.Name = "lciDefaultPaymentAction"
        Me.lciDefaultPaymentAction.Size = New System.Drawing.Size(1009, 24)
        Me.lciDefaultPaymentAction.Text = "Default Payment Action"
        Me.lciDefaultPaymentAction.TextSize = New System.Drawing.Size(133, 13)
        '
        'lciDefaultAdjustmentAction
        '
        Me.lciDefaultAdjustmentAction.Control = Me.cboReasonCodeAdjAction
        Me.lciDefaultAdjustmentAction.Location = New System.Drawing.Point(0, 196)
        Me.lciDefaultAdjustmentAction.Name = "lciDefaultAdjustmentAction"
        Me.lciDefaultAdjustmentAction.Size = New System.Drawing.Size(1009, 24)
        Me.lciDefaultAdjustmentAction.Text = "Default Adjustment Action"
        Me.lciDefaultAdjustmentAction.TextSize = New System.Drawing.Size(133, 13)
        '
        'lciPrintOnStatement
        '
        Me.lciPrintOnStatement.Control = Me.ckPrintOnStatement
        Me.lciPrintOnStatement.Location = New System.Drawing.Point(0, 220)
        Me.lciPrintOnStatement.Name = "lciPrintOnStatement"
        Me.lciPrintOnStatement.Size = New System.Drawing.Size(1009, 24)
        Me.lciPrintOnStatement.TextVisible = False
        '
        'lciPreferredTransactionCode
        '
        Me.lciPreferredTransactionCode.Control = Me.lupTransactionCode
        Me.lciPreferredTransactionCode.Location = New System.Drawing.Point(0, 244)
        Me.lciPreferredTransactionCode.Name = "lciPreferredTransactionCode"
        Me.lciPreferredTransactionCode.Size = New System.Drawing.Size(317, 24)
        Me.lciPreferredTransactionCode.Text = "Preferred Transaction Code"
        Me.lciPreferredTransactionCode.TextSize = New System.Drawing.Size(133, 13)
        '
        'lciCategoryCode1
        '
        Me.lciCategoryCode1.Control = Me.lupCategoryCode1
        Me.lciCategoryCode1.Location = New System.Drawing.Point(317, 244)
        Me.lciCategoryCode1.Name = "lciCategoryCode1"
        Me.lciCategoryCode1.Size = New System.Drawing.Size(346, 24)
        Me.lciCategoryCode1.Text = "Billing Category 1"
        Me.lciCategoryCode1.TextSize = New System.Drawing.Size(133, 13)
        '
        'lblUID
        '
        Me.lblUID.Location = New System.Drawing.Point(872, 0)
        Me.lblUID.Name = "lblUID"
        Me.lblUID.Size = New System.Drawing.Size(137, 24)
        Me.lblUID.Text = "14123"
        Me.lblUID.TextSize = New System.Drawing.Size(133, 13)
        '
        'lciCategoryCode2
        '
        Me.lciCategoryCode2.Control = Me.lupCategoryCode2
        Me.lciCategoryCode2.Location = New System.Drawing.Point(663, 244)
        Me.lciCategoryCode2.Name = "lciCategoryCode2"
        Me.lciCategoryCode2.Size = New System.Drawing.Size(346, 24)
        Me.lciCategoryCode2.Text = "Billing Category 2"
        Me.lciCategoryCode2.TextSize = New System.Drawing.Size(133, 13)
        '
        'lcgExceptions
        '
        Me.lcgExceptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.lciTbrExceptions})
        Me.lcgExceptions.Location = New System.Drawing.Point(0, 0)
        Me.lcgExceptions.Name = "lcgExceptions"
        Me.lcgExceptions.Size = New System.Drawing.Size(1009, 268)
        Me.lcgExceptions.Text = "Exceptions"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.gridExceptions
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(1009, 238)
        Me.LayoutControlItem4.TextVisible = False
        '
        'lciTbrExceptions
        '
        Me.lciTbrExceptions.Control = Me.tbrExceptions
        Me.lciTbrExceptions.Location = New System.Drawing.Point(0, 0)
        Me.lciTbrExceptions.MinSize = New System.Drawing.Size(104, 24)
        Me.lciTbrExceptions.Name = "lciTbrExceptions"
        Me.lciTbrExceptions.Size = New System.Drawing.Size(1009, 30)
        Me.lciTbrExceptions.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciTbrExceptions.TextVisible = False
        '
        'frmERAReasonCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1053, 913)
        Me.Controls.Add(Me.splitERAReasonCodes)
        Me.Name = "frmERAReasonCodes"
        Me.Text = "ERA Reason Codes"
        CType(Me.splitERAReasonCodes.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitERAReasonCodes.Panel1.ResumeLayout(False)
        CType(Me.splitERAReasonCodes.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitERAReasonCodes.Panel2.ResumeLayout(False)
        CType(Me.splitERAReasonCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitERAReasonCodes.ResumeLayout(False)
        CType(Me.gridReasonCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewReasonCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrTop.ResumeLayout(False)
        Me.tbrTop.PerformLayout()
        CType(Me.LayoutControlReasonCodeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlReasonCodeDetails.ResumeLayout(False)
        Me.tbrExceptions.ResumeLayout(False)
        Me.tbrExceptions.PerformLayout()
        CType(Me.gridExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCategoryCode1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupCategoryCode2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupTransactionCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReasonCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupCodeDefinition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOfficialDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShortDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReasonCodePaymentAction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReasonCodeAdjAction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPrintOnStatement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabsReasonCodeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgReasonCodeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGroupCodeDefinition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWPCLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciOfficialDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShortDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultPaymentAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDefaultAdjustmentAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPrintOnStatement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPreferredTransactionCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCategoryCode1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCategoryCode2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTbrExceptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents splitERAReasonCodes As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gridReasonCodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewReasonCodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlReasonCodeDetails As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtReasonCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGroupCodeDefinition As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lupCategoryCode1 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lupCategoryCode2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lupTransactionCode As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtOfficialDescription As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtShortDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboReasonCodePaymentAction As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboReasonCodeAdjAction As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ckPrintOnStatement As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents linkWPC As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tabsReasonCodeDetails As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents lcgReasonCodeDetails As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciQCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciGroupCodeDefinition As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWPCLink As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciOfficialDescription As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciShortDescription As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultPaymentAction As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultAdjustmentAction As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPrintOnStatement As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPreferredTransactionCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCategoryCode2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCategoryCode1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgExceptions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents tbrExceptions As System.Windows.Forms.ToolStrip
    Friend WithEvents gridExceptions As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewExceptions As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTbrExceptions As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdAddException As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDeleteException As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSaveExceptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrTop As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAddReasonCode As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDeleteReasonCode As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEditReasonCode As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblUID As DevExpress.XtraLayout.SimpleLabelItem
End Class
