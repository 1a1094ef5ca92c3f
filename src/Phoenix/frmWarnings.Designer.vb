<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWarnings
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWarnings))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbrWarnings = New System.Windows.Forms.ToolStrip()
        Me.cmdFirst = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrevious = New System.Windows.Forms.ToolStripButton()
        Me.txtQCode = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdLayout = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuCustomizeLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadLayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdNext = New System.Windows.Forms.ToolStripButton()
        Me.cmdLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdLookup = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.cmdNew = New System.Windows.Forms.ToolStripButton()
        Me.LayoutControlWarnings = New DevExpress.XtraLayout.LayoutControl()
        Me.cpeBack = New DevExpress.XtraEditors.ColorPickEdit()
        Me.cpeText = New DevExpress.XtraEditors.ColorPickEdit()
        Me.rtbExample = New System.Windows.Forms.RichTextBox()
        Me.txtMessage = New DevExpress.XtraEditors.MemoEdit()
        Me.ckBilling = New DevExpress.XtraEditors.CheckEdit()
        Me.ckNote = New DevExpress.XtraEditors.CheckEdit()
        Me.ckPatient = New DevExpress.XtraEditors.CheckEdit()
        Me.ckAppt = New DevExpress.XtraEditors.CheckEdit()
        Me.cboAck = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboExpireDuration = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.spinExpire = New DevExpress.XtraEditors.SpinEdit()
        Me.cboWarningType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgWarn = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWarnOnAppointment = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWarningType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgWarningLook = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciExample = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciText = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciBack = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgAcknowledge = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciAck = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgExpire = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciAutoExpireIn = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExpires = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgMessage = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciMessage = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tbrWarnings.SuspendLayout()
        CType(Me.LayoutControlWarnings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlWarnings.SuspendLayout()
        CType(Me.cpeBack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cpeText.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckBilling.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPatient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAppt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboExpireDuration.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinExpire.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWarningType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgWarn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWarnOnAppointment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWarningType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgWarningLook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExample, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAcknowledge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgExpire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAutoExpireIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExpires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrWarnings
        '
        Me.tbrWarnings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFirst, Me.cmdPrevious, Me.txtQCode, Me.cmdLayout, Me.cmdSave, Me.cmdNext, Me.cmdLast, Me.ToolStripSeparator1, Me.cmdLookup, Me.cmdDelete, Me.cmdNew})
        Me.tbrWarnings.Location = New System.Drawing.Point(0, 0)
        Me.tbrWarnings.Name = "tbrWarnings"
        Me.tbrWarnings.Size = New System.Drawing.Size(764, 25)
        Me.tbrWarnings.TabIndex = 62
        Me.tbrWarnings.TabStop = True
        Me.tbrWarnings.Text = "ToolStrip1"
        '
        'cmdFirst
        '
        Me.cmdFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdFirst.Image = CType(resources.GetObject("cmdFirst.Image"), System.Drawing.Image)
        Me.cmdFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(23, 22)
        Me.cmdFirst.Text = "|<"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdPrevious.Image = CType(resources.GetObject("cmdPrevious.Image"), System.Drawing.Image)
        Me.cmdPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(23, 22)
        Me.cmdPrevious.Text = "<"
        '
        'txtQCode
        '
        Me.txtQCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtQCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtQCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQCode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtQCode.Name = "txtQCode"
        Me.txtQCode.Size = New System.Drawing.Size(100, 25)
        '
        'cmdLayout
        '
        Me.cmdLayout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdLayout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLayout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustomizeLayout, Me.mnuSaveLayout, Me.mnuLoadLayout, Me.ToolStripSeparator5})
        Me.cmdLayout.Image = My.Resources.Resources.design2
        Me.cmdLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLayout.Name = "cmdLayout"
        Me.cmdLayout.Size = New System.Drawing.Size(29, 22)
        Me.cmdLayout.Text = "Layout"
        '
        'mnuCustomizeLayout
        '
        Me.mnuCustomizeLayout.Name = "mnuCustomizeLayout"
        Me.mnuCustomizeLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuCustomizeLayout.Text = "Customize Layout"
        '
        'mnuSaveLayout
        '
        Me.mnuSaveLayout.Name = "mnuSaveLayout"
        Me.mnuSaveLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuSaveLayout.Text = "Save Layout"
        '
        'mnuLoadLayout
        '
        Me.mnuLoadLayout.Name = "mnuLoadLayout"
        Me.mnuLoadLayout.Size = New System.Drawing.Size(169, 22)
        Me.mnuLoadLayout.Text = "Load Layout"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(166, 6)
        '
        'cmdSave
        '
        Me.cmdSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdSave.Text = "Save"
        '
        'cmdNext
        '
        Me.cmdNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 22)
        Me.cmdNext.Text = ">"
        '
        'cmdLast
        '
        Me.cmdLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdLast.Image = CType(resources.GetObject("cmdLast.Image"), System.Drawing.Image)
        Me.cmdLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(23, 22)
        Me.cmdLast.Text = ">|"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdLookup
        '
        Me.cmdLookup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdLookup.Image = My.Resources.Resources.lookup
        Me.cmdLookup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(23, 22)
        Me.cmdLookup.Text = "ToolStripButton3"
        '
        'cmdDelete
        '
        Me.cmdDelete.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdDelete.Image = My.Resources.Resources.delete
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 22)
        Me.cmdDelete.Text = "Delete"
        '
        'cmdNew
        '
        Me.cmdNew.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdNew.Image = My.Resources.Resources.add
        Me.cmdNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(49, 22)
        Me.cmdNew.Text = "Add"
        '
        'LayoutControlWarnings
        '
        Me.LayoutControlWarnings.Controls.Add(Me.cpeBack)
        Me.LayoutControlWarnings.Controls.Add(Me.cpeText)
        Me.LayoutControlWarnings.Controls.Add(Me.rtbExample)
        Me.LayoutControlWarnings.Controls.Add(Me.txtMessage)
        Me.LayoutControlWarnings.Controls.Add(Me.ckBilling)
        Me.LayoutControlWarnings.Controls.Add(Me.ckNote)
        Me.LayoutControlWarnings.Controls.Add(Me.ckPatient)
        Me.LayoutControlWarnings.Controls.Add(Me.ckAppt)
        Me.LayoutControlWarnings.Controls.Add(Me.cboAck)
        Me.LayoutControlWarnings.Controls.Add(Me.cboExpireDuration)
        Me.LayoutControlWarnings.Controls.Add(Me.spinExpire)
        Me.LayoutControlWarnings.Controls.Add(Me.cboWarningType)
        Me.LayoutControlWarnings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlWarnings.Location = New System.Drawing.Point(0, 25)
        Me.LayoutControlWarnings.Name = "LayoutControlWarnings"
        Me.LayoutControlWarnings.Root = Me.Root
        Me.LayoutControlWarnings.Size = New System.Drawing.Size(764, 579)
        Me.LayoutControlWarnings.TabIndex = 63
        Me.LayoutControlWarnings.Text = "LayoutControl1"
        '
        'cpeBack
        '
        Me.cpeBack.EditValue = System.Drawing.Color.Empty
        Me.cpeBack.EnterMoveNextControl = True
        Me.cpeBack.Location = New System.Drawing.Point(565, 235)
        Me.cpeBack.Name = "cpeBack"
        Me.cpeBack.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.cpeBack.Properties.AutomaticColorButtonCaption = "Default"
        Me.cpeBack.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cpeBack.Properties.NullColor = System.Drawing.SystemColors.Control
        Me.cpeBack.Properties.ShowSystemColors = False
        Me.cpeBack.Size = New System.Drawing.Size(175, 20)
        Me.cpeBack.StyleController = Me.LayoutControlWarnings
        Me.cpeBack.TabIndex = 14
        '
        'cpeText
        '
        Me.cpeText.EditValue = System.Drawing.Color.Empty
        Me.cpeText.EnterMoveNextControl = True
        Me.cpeText.Location = New System.Drawing.Point(565, 211)
        Me.cpeText.Name = "cpeText"
        Me.cpeText.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.cpeText.Properties.AutomaticColorButtonCaption = "Default"
        Me.cpeText.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cpeText.Properties.NullColor = System.Drawing.Color.Black
        Me.cpeText.Properties.ShowSystemColors = False
        Me.cpeText.Size = New System.Drawing.Size(175, 20)
        Me.cpeText.StyleController = Me.LayoutControlWarnings
        Me.cpeText.TabIndex = 13
        '
        'rtbExample
        '
        Me.rtbExample.BackColor = System.Drawing.SystemColors.Control
        Me.rtbExample.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbExample.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbExample.Location = New System.Drawing.Point(477, 60)
        Me.rtbExample.Name = "rtbExample"
        Me.rtbExample.ReadOnly = True
        Me.rtbExample.Size = New System.Drawing.Size(263, 147)
        Me.rtbExample.TabIndex = 10
        Me.rtbExample.Text = ""
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(24, 60)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(425, 495)
        Me.txtMessage.StyleController = Me.LayoutControlWarnings
        Me.txtMessage.TabIndex = 1
        '
        'ckBilling
        '
        Me.ckBilling.Location = New System.Drawing.Point(477, 399)
        Me.ckBilling.Name = "ckBilling"
        Me.ckBilling.Properties.Caption = "Warn on &Billing"
        Me.ckBilling.Size = New System.Drawing.Size(263, 20)
        Me.ckBilling.StyleController = Me.LayoutControlWarnings
        Me.ckBilling.TabIndex = 5
        '
        'ckNote
        '
        Me.ckNote.Location = New System.Drawing.Point(477, 327)
        Me.ckNote.Name = "ckNote"
        Me.ckNote.Properties.Caption = "Warn on Clinical N&ote Access"
        Me.ckNote.Size = New System.Drawing.Size(263, 20)
        Me.ckNote.StyleController = Me.LayoutControlWarnings
        Me.ckNote.TabIndex = 4
        '
        'ckPatient
        '
        Me.ckPatient.Location = New System.Drawing.Point(477, 351)
        Me.ckPatient.Name = "ckPatient"
        Me.ckPatient.Properties.Caption = "Warn on &Patient Access"
        Me.ckPatient.Size = New System.Drawing.Size(263, 20)
        Me.ckPatient.StyleController = Me.LayoutControlWarnings
        Me.ckPatient.TabIndex = 3
        '
        'ckAppt
        '
        Me.ckAppt.Location = New System.Drawing.Point(477, 375)
        Me.ckAppt.Name = "ckAppt"
        Me.ckAppt.Properties.Caption = "Warn on &Appointment"
        Me.ckAppt.Size = New System.Drawing.Size(263, 20)
        Me.ckAppt.StyleController = Me.LayoutControlWarnings
        Me.ckAppt.TabIndex = 2
        '
        'cboAck
        '
        Me.cboAck.EditValue = "By Clicking an OK Button"
        Me.cboAck.Location = New System.Drawing.Point(565, 535)
        Me.cboAck.Name = "cboAck"
        Me.cboAck.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAck.Properties.Items.AddRange(New Object() {"By Clicking an OK Button", "By Typing your Name", "By Typing your Password"})
        Me.cboAck.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboAck.Size = New System.Drawing.Size(175, 20)
        Me.cboAck.StyleController = Me.LayoutControlWarnings
        Me.cboAck.TabIndex = 6
        '
        'cboExpireDuration
        '
        Me.cboExpireDuration.EditValue = "Days"
        Me.cboExpireDuration.Location = New System.Drawing.Point(657, 467)
        Me.cboExpireDuration.Name = "cboExpireDuration"
        Me.cboExpireDuration.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboExpireDuration.Properties.Items.AddRange(New Object() {"Days", "Weeks", "Months", "Years"})
        Me.cboExpireDuration.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboExpireDuration.Size = New System.Drawing.Size(83, 20)
        Me.cboExpireDuration.StyleController = Me.LayoutControlWarnings
        Me.cboExpireDuration.TabIndex = 8
        '
        'spinExpire
        '
        Me.spinExpire.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinExpire.Location = New System.Drawing.Point(565, 467)
        Me.spinExpire.Name = "spinExpire"
        Me.spinExpire.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spinExpire.Properties.IsFloatValue = False
        Me.spinExpire.Properties.MaskSettings.Set("mask", "N00")
        Me.spinExpire.Properties.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        Me.spinExpire.Size = New System.Drawing.Size(88, 20)
        Me.spinExpire.StyleController = Me.LayoutControlWarnings
        Me.spinExpire.TabIndex = 7
        '
        'cboWarningType
        '
        Me.cboWarningType.EditValue = "Warn Always"
        Me.cboWarningType.Location = New System.Drawing.Point(477, 303)
        Me.cboWarningType.Name = "cboWarningType"
        Me.cboWarningType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboWarningType.Properties.Items.AddRange(New Object() {"Warn Always", "Warn Only if Notes Exist", "Warn Only if Documents Exist"})
        Me.cboWarningType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboWarningType.Size = New System.Drawing.Size(263, 20)
        Me.cboWarningType.StyleController = Me.LayoutControlWarnings
        Me.cboWarningType.TabIndex = 15
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgWarn, Me.lcgWarningLook, Me.lcgAcknowledge, Me.lcgExpire, Me.lcgMessage})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(764, 579)
        Me.Root.TextVisible = False
        '
        'lcgWarn
        '
        Me.lcgWarn.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem4, Me.lciWarnOnAppointment, Me.LayoutControlItem2, Me.lciWarningType})
        Me.lcgWarn.Location = New System.Drawing.Point(453, 259)
        Me.lcgWarn.Name = "lcgWarn"
        Me.lcgWarn.Size = New System.Drawing.Size(291, 164)
        Me.lcgWarn.Text = "Tell us when you want us to warn you"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.ckNote
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(267, 24)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.ckPatient
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(267, 24)
        Me.LayoutControlItem4.TextVisible = False
        '
        'lciWarnOnAppointment
        '
        Me.lciWarnOnAppointment.Control = Me.ckAppt
        Me.lciWarnOnAppointment.Location = New System.Drawing.Point(0, 72)
        Me.lciWarnOnAppointment.Name = "lciWarnOnAppointment"
        Me.lciWarnOnAppointment.Size = New System.Drawing.Size(267, 24)
        Me.lciWarnOnAppointment.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.ckBilling
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 96)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(267, 24)
        Me.LayoutControlItem2.TextVisible = False
        '
        'lciWarningType
        '
        Me.lciWarningType.Control = Me.cboWarningType
        Me.lciWarningType.Location = New System.Drawing.Point(0, 0)
        Me.lciWarningType.Name = "lciWarningType"
        Me.lciWarningType.Size = New System.Drawing.Size(267, 24)
        Me.lciWarningType.Text = "Warning Type"
        Me.lciWarningType.TextVisible = False
        '
        'lcgWarningLook
        '
        Me.lcgWarningLook.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciExample, Me.lciText, Me.lciBack})
        Me.lcgWarningLook.Location = New System.Drawing.Point(453, 0)
        Me.lcgWarningLook.Name = "lcgWarningLook"
        Me.lcgWarningLook.Size = New System.Drawing.Size(291, 259)
        Me.lcgWarningLook.Text = "Tell us how you want the warning to look"
        '
        'lciExample
        '
        Me.lciExample.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciExample.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciExample.Control = Me.rtbExample
        Me.lciExample.Location = New System.Drawing.Point(0, 0)
        Me.lciExample.Name = "lciExample"
        Me.lciExample.Size = New System.Drawing.Size(267, 167)
        Me.lciExample.Text = "Example"
        Me.lciExample.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciExample.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciText
        '
        Me.lciText.Control = Me.cpeText
        Me.lciText.Location = New System.Drawing.Point(0, 167)
        Me.lciText.Name = "lciText"
        Me.lciText.Size = New System.Drawing.Size(267, 24)
        Me.lciText.Text = "Text Color"
        Me.lciText.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciBack
        '
        Me.lciBack.Control = Me.cpeBack
        Me.lciBack.Location = New System.Drawing.Point(0, 191)
        Me.lciBack.Name = "lciBack"
        Me.lciBack.Size = New System.Drawing.Size(267, 24)
        Me.lciBack.Text = "Background Color"
        Me.lciBack.TextSize = New System.Drawing.Size(84, 13)
        '
        'lcgAcknowledge
        '
        Me.lcgAcknowledge.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciAck})
        Me.lcgAcknowledge.Location = New System.Drawing.Point(453, 491)
        Me.lcgAcknowledge.Name = "lcgAcknowledge"
        Me.lcgAcknowledge.Size = New System.Drawing.Size(291, 68)
        Me.lcgAcknowledge.Text = "How do you want to acknowledge this warning?"
        '
        'lciAck
        '
        Me.lciAck.Control = Me.cboAck
        Me.lciAck.Location = New System.Drawing.Point(0, 0)
        Me.lciAck.Name = "lciAck"
        Me.lciAck.Size = New System.Drawing.Size(267, 24)
        Me.lciAck.Text = "Acknowledge"
        Me.lciAck.TextSize = New System.Drawing.Size(84, 13)
        '
        'lcgExpire
        '
        Me.lcgExpire.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciAutoExpireIn, Me.lciExpires})
        Me.lcgExpire.Location = New System.Drawing.Point(453, 423)
        Me.lcgExpire.Name = "lcgExpire"
        Me.lcgExpire.Size = New System.Drawing.Size(291, 68)
        Me.lcgExpire.Text = "Should this code expire?"
        '
        'lciAutoExpireIn
        '
        Me.lciAutoExpireIn.Control = Me.spinExpire
        Me.lciAutoExpireIn.Location = New System.Drawing.Point(0, 0)
        Me.lciAutoExpireIn.Name = "lciAutoExpireIn"
        Me.lciAutoExpireIn.Size = New System.Drawing.Size(180, 24)
        Me.lciAutoExpireIn.Text = "Auto Expire In"
        Me.lciAutoExpireIn.TextSize = New System.Drawing.Size(84, 13)
        '
        'lciExpires
        '
        Me.lciExpires.Control = Me.cboExpireDuration
        Me.lciExpires.Location = New System.Drawing.Point(180, 0)
        Me.lciExpires.Name = "lciExpires"
        Me.lciExpires.Size = New System.Drawing.Size(87, 24)
        Me.lciExpires.Text = "Code Expires "
        Me.lciExpires.TextVisible = False
        '
        'lcgMessage
        '
        Me.lcgMessage.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciMessage})
        Me.lcgMessage.Location = New System.Drawing.Point(0, 0)
        Me.lcgMessage.Name = "lcgMessage"
        Me.lcgMessage.Size = New System.Drawing.Size(453, 559)
        Me.lcgMessage.Text = "Warning Message"
        '
        'lciMessage
        '
        Me.lciMessage.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lciMessage.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lciMessage.Control = Me.txtMessage
        Me.lciMessage.Location = New System.Drawing.Point(0, 0)
        Me.lciMessage.Name = "lciMessage"
        Me.lciMessage.Size = New System.Drawing.Size(429, 515)
        Me.lciMessage.Text = "Message &Text"
        Me.lciMessage.TextLocation = DevExpress.Utils.Locations.Top
        Me.lciMessage.TextSize = New System.Drawing.Size(84, 13)
        '
        'frmWarnings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 604)
        Me.Controls.Add(Me.LayoutControlWarnings)
        Me.Controls.Add(Me.tbrWarnings)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmWarnings"
        Me.Text = "Warnings Picklist"
        Me.tbrWarnings.ResumeLayout(False)
        Me.tbrWarnings.PerformLayout()
        CType(Me.LayoutControlWarnings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlWarnings.ResumeLayout(False)
        CType(Me.cpeBack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cpeText.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckBilling.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAppt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAck.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboExpireDuration.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinExpire.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWarningType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgWarn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWarnOnAppointment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWarningType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgWarningLook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAcknowledge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgExpire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAutoExpireIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tbrWarnings As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtQCode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdLayout As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuCustomizeLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoadLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdLookup As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents LayoutControlWarnings As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtMessage As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents ckBilling As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckNote As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckPatient As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciMessage As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ckAppt As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboAck As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciWarnOnAppointment As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAck As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboExpireDuration As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents spinExpire As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lciAutoExpireIn As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExpires As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents rtbExample As System.Windows.Forms.RichTextBox
    Friend WithEvents lcgWarn As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgWarningLook As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgAcknowledge As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgExpire As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents cpeText As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents lciText As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cpeBack As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents lciBack As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExample As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgMessage As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents cboWarningType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciWarningType As DevExpress.XtraLayout.LayoutControlItem
End Class
