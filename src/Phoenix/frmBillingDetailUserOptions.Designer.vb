<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBillingDetailUserOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBillingDetailUserOptions))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.tbrBottom = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdOK = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.colorCharge = New DevExpress.XtraEditors.ColorEdit()
        Me.colorAdj = New DevExpress.XtraEditors.ColorEdit()
        Me.colorPatient = New DevExpress.XtraEditors.ColorEdit()
        Me.colorInsurance = New DevExpress.XtraEditors.ColorEdit()
        Me.cboAutoColumns = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgDetailLineColors = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciInsurancePaymentColor = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAdjustmentColor = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPatientPaymentColor = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciChargeColor = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTBRBottom = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgAutoColumns = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciAutoChangeColumns = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.tmrGo = New System.Windows.Forms.Timer(Me.components)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        Me.tbrBottom.SuspendLayout()
        CType(Me.colorCharge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colorAdj.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colorPatient.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colorInsurance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAutoColumns.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgDetailLineColors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInsurancePaymentColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAdjustmentColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatientPaymentColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciChargeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTBRBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgAutoColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAutoChangeColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.tbrBottom)
        Me.LayoutControl1.Controls.Add(Me.colorCharge)
        Me.LayoutControl1.Controls.Add(Me.colorAdj)
        Me.LayoutControl1.Controls.Add(Me.colorPatient)
        Me.LayoutControl1.Controls.Add(Me.colorInsurance)
        Me.LayoutControl1.Controls.Add(Me.cboAutoColumns)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(606, 263)
        Me.LayoutControl1.TabIndex = 4
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'tbrBottom
        '
        Me.tbrBottom.AutoSize = False
        Me.tbrBottom.Dock = System.Windows.Forms.DockStyle.None
        Me.tbrBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdOK, Me.ToolStripSeparator1, Me.ToolStripSeparator2})
        Me.tbrBottom.Location = New System.Drawing.Point(12, 231)
        Me.tbrBottom.Name = "tbrBottom"
        Me.tbrBottom.Size = New System.Drawing.Size(582, 20)
        Me.tbrBottom.TabIndex = 6
        Me.tbrBottom.Text = "ToolStrip1"
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = False
        Me.cmdCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 25)
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdOK.AutoSize = False
        Me.cmdOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(100, 25)
        Me.cmdOK.Text = "&OK"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 20)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 20)
        '
        'colorCharge
        '
        Me.colorCharge.EditValue = System.Drawing.Color.White
        Me.colorCharge.Location = New System.Drawing.Point(230, 44)
        Me.colorCharge.Name = "colorCharge"
        Me.colorCharge.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.colorCharge.Size = New System.Drawing.Size(352, 20)
        Me.colorCharge.StyleController = Me.LayoutControl1
        Me.colorCharge.TabIndex = 4
        '
        'colorAdj
        '
        Me.colorAdj.EditValue = System.Drawing.Color.LightPink
        Me.colorAdj.Location = New System.Drawing.Point(230, 92)
        Me.colorAdj.Name = "colorAdj"
        Me.colorAdj.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.colorAdj.Size = New System.Drawing.Size(352, 20)
        Me.colorAdj.StyleController = Me.LayoutControl1
        Me.colorAdj.TabIndex = 2
        '
        'colorPatient
        '
        Me.colorPatient.EditValue = System.Drawing.Color.Honeydew
        Me.colorPatient.Location = New System.Drawing.Point(230, 116)
        Me.colorPatient.Name = "colorPatient"
        Me.colorPatient.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.colorPatient.Size = New System.Drawing.Size(352, 20)
        Me.colorPatient.StyleController = Me.LayoutControl1
        Me.colorPatient.TabIndex = 1
        '
        'colorInsurance
        '
        Me.colorInsurance.EditValue = System.Drawing.Color.LightGreen
        Me.colorInsurance.Location = New System.Drawing.Point(230, 68)
        Me.colorInsurance.Name = "colorInsurance"
        Me.colorInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.colorInsurance.Size = New System.Drawing.Size(352, 20)
        Me.colorInsurance.StyleController = Me.LayoutControl1
        Me.colorInsurance.TabIndex = 0
        '
        'cboAutoColumns
        '
        Me.cboAutoColumns.Location = New System.Drawing.Point(230, 184)
        Me.cboAutoColumns.Name = "cboAutoColumns"
        Me.cboAutoColumns.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAutoColumns.Properties.Items.AddRange(New Object() {"On New Transaction Lines (Default)", "On All Transaction Lines", "Only Show Charge Columns", "Only Show Payment Columns"})
        Me.cboAutoColumns.Size = New System.Drawing.Size(352, 20)
        Me.cboAutoColumns.StyleController = Me.LayoutControl1
        Me.cboAutoColumns.TabIndex = 5
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgDetailLineColors, Me.lciTBRBottom, Me.lcgAutoColumns, Me.EmptySpaceItem2})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(606, 263)
        Me.Root.TextVisible = False
        '
        'lcgDetailLineColors
        '
        Me.lcgDetailLineColors.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciInsurancePaymentColor, Me.lciAdjustmentColor, Me.lciPatientPaymentColor, Me.lciChargeColor})
        Me.lcgDetailLineColors.Location = New System.Drawing.Point(0, 0)
        Me.lcgDetailLineColors.Name = "lcgDetailLineColors"
        Me.lcgDetailLineColors.Size = New System.Drawing.Size(586, 140)
        Me.lcgDetailLineColors.Text = "Detail Line Background Colors"
        '
        'lciInsurancePaymentColor
        '
        Me.lciInsurancePaymentColor.Control = Me.colorInsurance
        Me.lciInsurancePaymentColor.Location = New System.Drawing.Point(0, 24)
        Me.lciInsurancePaymentColor.Name = "lciInsurancePaymentColor"
        Me.lciInsurancePaymentColor.Size = New System.Drawing.Size(562, 24)
        Me.lciInsurancePaymentColor.Text = "Insurance Payment Line Background Color"
        Me.lciInsurancePaymentColor.TextSize = New System.Drawing.Size(202, 13)
        '
        'lciAdjustmentColor
        '
        Me.lciAdjustmentColor.Control = Me.colorAdj
        Me.lciAdjustmentColor.Location = New System.Drawing.Point(0, 48)
        Me.lciAdjustmentColor.Name = "lciAdjustmentColor"
        Me.lciAdjustmentColor.Size = New System.Drawing.Size(562, 24)
        Me.lciAdjustmentColor.Text = "Adjustment Line Background Color"
        Me.lciAdjustmentColor.TextSize = New System.Drawing.Size(202, 13)
        '
        'lciPatientPaymentColor
        '
        Me.lciPatientPaymentColor.Control = Me.colorPatient
        Me.lciPatientPaymentColor.Location = New System.Drawing.Point(0, 72)
        Me.lciPatientPaymentColor.Name = "lciPatientPaymentColor"
        Me.lciPatientPaymentColor.Size = New System.Drawing.Size(562, 24)
        Me.lciPatientPaymentColor.Text = "Patient Payment Line Background Color"
        Me.lciPatientPaymentColor.TextSize = New System.Drawing.Size(202, 13)
        '
        'lciChargeColor
        '
        Me.lciChargeColor.Control = Me.colorCharge
        Me.lciChargeColor.Location = New System.Drawing.Point(0, 0)
        Me.lciChargeColor.Name = "lciChargeColor"
        Me.lciChargeColor.Size = New System.Drawing.Size(562, 24)
        Me.lciChargeColor.Text = "Charge Line Background Color"
        Me.lciChargeColor.TextSize = New System.Drawing.Size(202, 13)
        '
        'lciTBRBottom
        '
        Me.lciTBRBottom.Control = Me.tbrBottom
        Me.lciTBRBottom.Location = New System.Drawing.Point(0, 219)
        Me.lciTBRBottom.MaxSize = New System.Drawing.Size(0, 35)
        Me.lciTBRBottom.MinSize = New System.Drawing.Size(104, 24)
        Me.lciTBRBottom.Name = "lciTBRBottom"
        Me.lciTBRBottom.Size = New System.Drawing.Size(586, 24)
        Me.lciTBRBottom.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciTBRBottom.TextVisible = False
        '
        'lcgAutoColumns
        '
        Me.lcgAutoColumns.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciAutoChangeColumns})
        Me.lcgAutoColumns.Location = New System.Drawing.Point(0, 140)
        Me.lcgAutoColumns.Name = "lcgAutoColumns"
        Me.lcgAutoColumns.Size = New System.Drawing.Size(586, 68)
        Me.lcgAutoColumns.Text = "Automatic Column Changing"
        '
        'lciAutoChangeColumns
        '
        Me.lciAutoChangeColumns.Control = Me.cboAutoColumns
        Me.lciAutoChangeColumns.Location = New System.Drawing.Point(0, 0)
        Me.lciAutoChangeColumns.Name = "lciAutoChangeColumns"
        Me.lciAutoChangeColumns.Size = New System.Drawing.Size(562, 24)
        Me.lciAutoChangeColumns.Text = "Automatically Change Columns"
        Me.lciAutoChangeColumns.TextSize = New System.Drawing.Size(202, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 208)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(586, 11)
        '
        'tmrGo
        '
        Me.tmrGo.Interval = 5
        '
        'frmBillingDetailUserOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 263)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBillingDetailUserOptions"
        Me.Text = "Billing Detail Options"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        Me.tbrBottom.ResumeLayout(False)
        Me.tbrBottom.PerformLayout()
        CType(Me.colorCharge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colorAdj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colorPatient.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colorInsurance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAutoColumns.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgDetailLineColors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsurancePaymentColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdjustmentColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPatientPaymentColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciChargeColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTBRBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgAutoColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAutoChangeColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents colorInsurance As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorPatient As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents colorAdj As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgDetailLineColors As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciInsurancePaymentColor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAdjustmentColor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPatientPaymentColor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colorCharge As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents lciChargeColor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboAutoColumns As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciAutoChangeColumns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tbrBottom As System.Windows.Forms.ToolStrip
    Friend WithEvents lciTBRBottom As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgAutoColumns As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tmrGo As System.Windows.Forms.Timer
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
End Class
