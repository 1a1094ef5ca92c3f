<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVisitLayoutEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVisitLayoutEditor))
        Me.cmdLookupEncounterFont = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.udFontSize = New System.Windows.Forms.NumericUpDown()
        Me.txtFontName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.udRowHeight = New System.Windows.Forms.NumericUpDown()
        Me.cdlFonts = New System.Windows.Forms.FontDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grid = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdAddColumn = New System.Windows.Forms.ToolStripButton()
        Me.cmdEditColumn = New System.Windows.Forms.ToolStripButton()
        Me.cmdDeleteColumn = New System.Windows.Forms.ToolStripButton()
        Me.cmdMoveLeft = New System.Windows.Forms.ToolStripButton()
        Me.cmdMoveRight = New System.Windows.Forms.ToolStripButton()
        Me.cboViewGridFor = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblTextColumn = New System.Windows.Forms.Label()
        Me.txtColumn = New System.Windows.Forms.TextBox()
        Me.ckGoalColumn = New System.Windows.Forms.CheckBox()
        Me.ckRecheckColumn = New System.Windows.Forms.CheckBox()
        Me.lblLookupColumn = New System.Windows.Forms.Label()
        Me.lblNumpickColumn = New System.Windows.Forms.Label()
        Me.cmdLookupColumn = New System.Windows.Forms.Button()
        Me.cmdNumpickColumn = New System.Windows.Forms.Button()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.cmdLookupGrid = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        CType(Me.udFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udRowHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdLookupEncounterFont
        '
        Me.cmdLookupEncounterFont.Location = New System.Drawing.Point(212, 19)
        Me.cmdLookupEncounterFont.Name = "cmdLookupEncounterFont"
        Me.cmdLookupEncounterFont.Size = New System.Drawing.Size(24, 19)
        Me.cmdLookupEncounterFont.TabIndex = 82
        Me.cmdLookupEncounterFont.Text = "..."
        Me.cmdLookupEncounterFont.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(256, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "Size"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Name"
        '
        'udFontSize
        '
        Me.udFontSize.Enabled = False
        Me.udFontSize.Location = New System.Drawing.Point(289, 19)
        Me.udFontSize.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.udFontSize.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.udFontSize.Name = "udFontSize"
        Me.udFontSize.Size = New System.Drawing.Size(51, 20)
        Me.udFontSize.TabIndex = 79
        Me.udFontSize.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'txtFontName
        '
        Me.txtFontName.Enabled = False
        Me.txtFontName.Location = New System.Drawing.Point(52, 19)
        Me.txtFontName.Name = "txtFontName"
        Me.txtFontName.Size = New System.Drawing.Size(160, 20)
        Me.txtFontName.TabIndex = 78
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(361, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Row Height"
        '
        'udRowHeight
        '
        Me.udRowHeight.Location = New System.Drawing.Point(443, 19)
        Me.udRowHeight.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.udRowHeight.Name = "udRowHeight"
        Me.udRowHeight.Size = New System.Drawing.Size(51, 20)
        Me.udRowHeight.TabIndex = 76
        Me.udRowHeight.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grid)
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 151)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(828, 217)
        Me.GroupBox1.TabIndex = 72
        Me.GroupBox1.TabStop = False
        '
        'grid
        '
        Me.grid.AllowDrop = True
        Me.grid.AllowUserToDeleteRows = False
        Me.grid.AllowUserToOrderColumns = True
        Me.grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid.Location = New System.Drawing.Point(3, 41)
        Me.grid.Name = "grid"
        Me.grid.ReadOnly = True
        Me.grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.ColumnHeaderSelect
        Me.grid.Size = New System.Drawing.Size(822, 173)
        Me.grid.TabIndex = 2
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddColumn, Me.cmdEditColumn, Me.cmdDeleteColumn, Me.cmdMoveLeft, Me.cmdMoveRight, Me.cboViewGridFor, Me.ToolStripLabel3})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(822, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdAddColumn
        '
        Me.cmdAddColumn.Image = CType(resources.GetObject("cmdAddColumn.Image"), System.Drawing.Image)
        Me.cmdAddColumn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddColumn.Name = "cmdAddColumn"
        Me.cmdAddColumn.Size = New System.Drawing.Size(95, 22)
        Me.cmdAddColumn.Text = "Add Column"
        '
        'cmdEditColumn
        '
        Me.cmdEditColumn.Image = CType(resources.GetObject("cmdEditColumn.Image"), System.Drawing.Image)
        Me.cmdEditColumn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEditColumn.Name = "cmdEditColumn"
        Me.cmdEditColumn.Size = New System.Drawing.Size(93, 22)
        Me.cmdEditColumn.Text = "Edit Column"
        '
        'cmdDeleteColumn
        '
        Me.cmdDeleteColumn.Image = CType(resources.GetObject("cmdDeleteColumn.Image"), System.Drawing.Image)
        Me.cmdDeleteColumn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteColumn.Name = "cmdDeleteColumn"
        Me.cmdDeleteColumn.Size = New System.Drawing.Size(106, 22)
        Me.cmdDeleteColumn.Text = "Delete Column"
        '
        'cmdMoveLeft
        '
        Me.cmdMoveLeft.Image = Global.Phoenix.My.Resources.Resources.left_arrow
        Me.cmdMoveLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMoveLeft.Name = "cmdMoveLeft"
        Me.cmdMoveLeft.Size = New System.Drawing.Size(126, 22)
        Me.cmdMoveLeft.Text = "Move Column Left"
        '
        'cmdMoveRight
        '
        Me.cmdMoveRight.Image = Global.Phoenix.My.Resources.Resources.right_arrow
        Me.cmdMoveRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMoveRight.Name = "cmdMoveRight"
        Me.cmdMoveRight.Size = New System.Drawing.Size(134, 22)
        Me.cmdMoveRight.Text = "Move Column Right"
        '
        'cboViewGridFor
        '
        Me.cboViewGridFor.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cboViewGridFor.Items.AddRange(New Object() {"Initial Exam", "Daily Note", "Progress Report", "Progress From Initial", "Progress from Progress", "Discharge Report", "Discharge from Progress", "Discharge from Initial"})
        Me.cboViewGridFor.Name = "cboViewGridFor"
        Me.cboViewGridFor.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripLabel3.Text = "View Grid For:"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(714, 374)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(121, 23)
        Me.Button1.TabIndex = 84
        Me.Button1.Text = "&Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblTextColumn
        '
        Me.lblTextColumn.AutoSize = True
        Me.lblTextColumn.Location = New System.Drawing.Point(120, 22)
        Me.lblTextColumn.Name = "lblTextColumn"
        Me.lblTextColumn.Size = New System.Drawing.Size(28, 13)
        Me.lblTextColumn.TabIndex = 7
        Me.lblTextColumn.Text = "Text"
        '
        'txtColumn
        '
        Me.txtColumn.BackColor = System.Drawing.Color.White
        Me.txtColumn.Location = New System.Drawing.Point(14, 20)
        Me.txtColumn.Name = "txtColumn"
        Me.txtColumn.ReadOnly = True
        Me.txtColumn.Size = New System.Drawing.Size(98, 20)
        Me.txtColumn.TabIndex = 6
        '
        'ckGoalColumn
        '
        Me.ckGoalColumn.AutoSize = True
        Me.ckGoalColumn.Location = New System.Drawing.Point(575, 23)
        Me.ckGoalColumn.Name = "ckGoalColumn"
        Me.ckGoalColumn.Size = New System.Drawing.Size(100, 17)
        Me.ckGoalColumn.TabIndex = 5
        Me.ckGoalColumn.Text = "Goal CheckBox"
        Me.ckGoalColumn.UseVisualStyleBackColor = True
        '
        'ckRecheckColumn
        '
        Me.ckRecheckColumn.AutoSize = True
        Me.ckRecheckColumn.Location = New System.Drawing.Point(443, 23)
        Me.ckRecheckColumn.Name = "ckRecheckColumn"
        Me.ckRecheckColumn.Size = New System.Drawing.Size(126, 17)
        Me.ckRecheckColumn.TabIndex = 4
        Me.ckRecheckColumn.Text = "Re-Check CheckBox"
        Me.ckRecheckColumn.UseVisualStyleBackColor = True
        '
        'lblLookupColumn
        '
        Me.lblLookupColumn.AutoSize = True
        Me.lblLookupColumn.Location = New System.Drawing.Point(350, 23)
        Me.lblLookupColumn.Name = "lblLookupColumn"
        Me.lblLookupColumn.Size = New System.Drawing.Size(80, 13)
        Me.lblLookupColumn.TabIndex = 3
        Me.lblLookupColumn.Text = "Lookup Button "
        '
        'lblNumpickColumn
        '
        Me.lblNumpickColumn.AutoSize = True
        Me.lblNumpickColumn.Location = New System.Drawing.Point(191, 23)
        Me.lblNumpickColumn.Name = "lblNumpickColumn"
        Me.lblNumpickColumn.Size = New System.Drawing.Size(125, 13)
        Me.lblNumpickColumn.TabIndex = 2
        Me.lblNumpickColumn.Text = "Number Selection Button"
        '
        'cmdLookupColumn
        '
        Me.cmdLookupColumn.Location = New System.Drawing.Point(319, 19)
        Me.cmdLookupColumn.Name = "cmdLookupColumn"
        Me.cmdLookupColumn.Size = New System.Drawing.Size(25, 21)
        Me.cmdLookupColumn.TabIndex = 1
        Me.cmdLookupColumn.Text = "..."
        Me.cmdLookupColumn.UseVisualStyleBackColor = True
        '
        'cmdNumpickColumn
        '
        Me.cmdNumpickColumn.Location = New System.Drawing.Point(160, 19)
        Me.cmdNumpickColumn.Name = "cmdNumpickColumn"
        Me.cmdNumpickColumn.Size = New System.Drawing.Size(25, 21)
        Me.cmdNumpickColumn.TabIndex = 0
        Me.cmdNumpickColumn.Text = "#"
        Me.cmdNumpickColumn.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripTextBox1, Me.cmdLookupGrid, Me.ToolStripLabel2, Me.ToolStripComboBox1, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.cmdSave})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(848, 25)
        Me.ToolStrip2.TabIndex = 93
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(64, 22)
        Me.ToolStripLabel1.Text = "Grid Name"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        '
        'cmdLookupGrid
        '
        Me.cmdLookupGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdLookupGrid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLookupGrid.Name = "cmdLookupGrid"
        Me.cmdLookupGrid.Size = New System.Drawing.Size(23, 22)
        Me.cmdLookupGrid.Text = "..."
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(130, 22)
        Me.ToolStripLabel2.Text = "Table this grid saves to:"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.AutoSize = False
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(150, 23)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = ">|"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = ">"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "<"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "|<"
        '
        'cmdSave
        '
        Me.cmdSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdSave.Image = Global.Phoenix.My.Resources.Resources.save_32x32
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(23, 22)
        Me.cmdSave.Text = "ToolStripButton5"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtFontName)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.cmdLookupEncounterFont)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.udFontSize)
        Me.GroupBox4.Controls.Add(Me.udRowHeight)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(825, 51)
        Me.GroupBox4.TabIndex = 84
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "1. Specify the Default Font settings that will be used for all new Columns added" &
    " to the grid, and the preferred height of new rows"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ckGoalColumn)
        Me.GroupBox5.Controls.Add(Me.lblTextColumn)
        Me.GroupBox5.Controls.Add(Me.ckRecheckColumn)
        Me.GroupBox5.Controls.Add(Me.txtColumn)
        Me.GroupBox5.Controls.Add(Me.lblLookupColumn)
        Me.GroupBox5.Controls.Add(Me.cmdLookupColumn)
        Me.GroupBox5.Controls.Add(Me.lblNumpickColumn)
        Me.GroupBox5.Controls.Add(Me.cmdNumpickColumn)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 91)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(825, 54)
        Me.GroupBox5.TabIndex = 94
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Add Columns to the Grid Below by Dragging one of the following types of columns i" &
    "nto the grid"
        '
        'frmVisitLayoutEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 409)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVisitLayoutEditor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Visit Tables"
        CType(Me.udFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udRowHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdLookupEncounterFont As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents udFontSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtFontName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents udRowHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents cdlFonts As System.Windows.Forms.FontDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAddColumn As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEditColumn As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDeleteColumn As System.Windows.Forms.ToolStripButton
    Friend WithEvents grid As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdLookupColumn As System.Windows.Forms.Button
    Friend WithEvents cmdNumpickColumn As System.Windows.Forms.Button
    Friend WithEvents ckGoalColumn As System.Windows.Forms.CheckBox
    Friend WithEvents ckRecheckColumn As System.Windows.Forms.CheckBox
    Friend WithEvents lblLookupColumn As System.Windows.Forms.Label
    Friend WithEvents lblNumpickColumn As System.Windows.Forms.Label
    Friend WithEvents lblTextColumn As System.Windows.Forms.Label
    Friend WithEvents txtColumn As System.Windows.Forms.TextBox
    Friend WithEvents cmdMoveLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdMoveRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdLookupGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cboViewGridFor As ToolStripComboBox
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
End Class
