<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDxCodes
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = frmMain2
		frmMain2.Show()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents ckExpired As System.Windows.Forms.CheckBox
    Public WithEvents fraExpired As System.Windows.Forms.GroupBox
    Public WithEvents lblDxCode As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDxCodes))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraExpired = New System.Windows.Forms.GroupBox()
        Me.txtExpired = New System.Windows.Forms.MaskedTextBox()
        Me.dtpExpired = New System.Windows.Forms.DateTimePicker()
        Me.ckExpired = New System.Windows.Forms.CheckBox()
        Me.lblDxCode = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtQCode = New System.Windows.Forms.TextBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.lblQCode = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.ckModifier = New System.Windows.Forms.CheckBox()
        Me.ck5thDigit = New System.Windows.Forms.CheckBox()
        Me.txtDxCode = New System.Windows.Forms.TextBox()
        Me.fraExpired.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraExpired
        '
        Me.fraExpired.BackColor = System.Drawing.SystemColors.Control
        Me.fraExpired.Controls.Add(Me.txtExpired)
        Me.fraExpired.Controls.Add(Me.dtpExpired)
        Me.fraExpired.Controls.Add(Me.ckExpired)
        Me.fraExpired.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraExpired.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraExpired.Location = New System.Drawing.Point(97, 109)
        Me.fraExpired.Name = "fraExpired"
        Me.fraExpired.Padding = New System.Windows.Forms.Padding(0)
        Me.fraExpired.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraExpired.Size = New System.Drawing.Size(235, 40)
        Me.fraExpired.TabIndex = 17
        Me.fraExpired.TabStop = False
        '
        'txtExpired
        '
        Me.txtExpired.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtExpired.Location = New System.Drawing.Point(112, 16)
        Me.txtExpired.Mask = "00/00/0000"
        Me.txtExpired.Name = "txtExpired"
        Me.txtExpired.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtExpired.Size = New System.Drawing.Size(66, 13)
        Me.txtExpired.TabIndex = 1
        Me.txtExpired.ValidatingType = GetType(Date)
        '
        'dtpExpired
        '
        Me.dtpExpired.CustomFormat = "MM/dd/yyyy"
        Me.dtpExpired.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExpired.Location = New System.Drawing.Point(109, 12)
        Me.dtpExpired.Name = "dtpExpired"
        Me.dtpExpired.Size = New System.Drawing.Size(103, 20)
        Me.dtpExpired.TabIndex = 2
        Me.dtpExpired.TabStop = False
        Me.dtpExpired.Value = New Date(2010, 2, 4, 0, 0, 0, 0)
        '
        'ckExpired
        '
        Me.ckExpired.BackColor = System.Drawing.SystemColors.Control
        Me.ckExpired.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckExpired.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckExpired.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckExpired.Location = New System.Drawing.Point(6, 16)
        Me.ckExpired.Name = "ckExpired"
        Me.ckExpired.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckExpired.Size = New System.Drawing.Size(96, 17)
        Me.ckExpired.TabIndex = 0
        Me.ckExpired.Text = "Code Expired"
        Me.ckExpired.UseVisualStyleBackColor = False
        '
        'lblDxCode
        '
        Me.lblDxCode.BackColor = System.Drawing.SystemColors.Control
        Me.lblDxCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDxCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDxCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDxCode.Location = New System.Drawing.Point(8, 68)
        Me.lblDxCode.Name = "lblDxCode"
        Me.lblDxCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDxCode.Size = New System.Drawing.Size(89, 17)
        Me.lblDxCode.TabIndex = 13
        Me.lblDxCode.Text = "Diagnosis Code"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(97, 42)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(248, 20)
        Me.txtDescription.TabIndex = 1
        '
        'txtQCode
        '
        Me.txtQCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQCode.Location = New System.Drawing.Point(97, 13)
        Me.txtQCode.Name = "txtQCode"
        Me.txtQCode.Size = New System.Drawing.Size(112, 20)
        Me.txtQCode.TabIndex = 0
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(358, 122)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(90, 23)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Location = New System.Drawing.Point(358, 93)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(90, 23)
        Me.cmdDelete.TabIndex = 11
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(358, 67)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(90, 23)
        Me.cmdSave.TabIndex = 10
        Me.cmdSave.TabStop = False
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Location = New System.Drawing.Point(358, 41)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(90, 23)
        Me.cmdNew.TabIndex = 9
        Me.cmdNew.TabStop = False
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdLast
        '
        Me.cmdLast.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLast.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLast.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLast.Location = New System.Drawing.Point(424, 10)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLast.Size = New System.Drawing.Size(23, 23)
        Me.cmdLast.TabIndex = 8
        Me.cmdLast.TabStop = False
        Me.cmdLast.Text = ">|"
        Me.cmdLast.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNext.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(402, 10)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 7
        Me.cmdNext.TabStop = False
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrev.Location = New System.Drawing.Point(380, 10)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 6
        Me.cmdPrev.TabStop = False
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdFirst
        '
        Me.cmdFirst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFirst.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFirst.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFirst.Location = New System.Drawing.Point(358, 10)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFirst.Size = New System.Drawing.Size(23, 23)
        Me.cmdFirst.TabIndex = 5
        Me.cmdFirst.TabStop = False
        Me.cmdFirst.Text = "|<"
        Me.cmdFirst.UseVisualStyleBackColor = True
        '
        'cmdLookup
        '
        Me.cmdLookup.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLookup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLookup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLookup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLookup.Location = New System.Drawing.Point(209, 13)
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLookup.Size = New System.Drawing.Size(24, 20)
        Me.cmdLookup.TabIndex = 36
        Me.cmdLookup.Text = "..."
        Me.cmdLookup.UseVisualStyleBackColor = False
        '
        'lblQCode
        '
        Me.lblQCode.BackColor = System.Drawing.SystemColors.Control
        Me.lblQCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQCode.Location = New System.Drawing.Point(8, 15)
        Me.lblQCode.Name = "lblQCode"
        Me.lblQCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQCode.Size = New System.Drawing.Size(73, 17)
        Me.lblQCode.TabIndex = 46
        Me.lblQCode.Text = "Quick Code"
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDescription.Location = New System.Drawing.Point(8, 44)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescription.Size = New System.Drawing.Size(89, 17)
        Me.lblDescription.TabIndex = 45
        Me.lblDescription.Text = "Description"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(227, 9)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(0, 14)
        Me.lblID.TabIndex = 49
        Me.lblID.Visible = False
        '
        'ckModifier
        '
        Me.ckModifier.AutoSize = True
        Me.ckModifier.Location = New System.Drawing.Point(100, 89)
        Me.ckModifier.Name = "ckModifier"
        Me.ckModifier.Size = New System.Drawing.Size(110, 18)
        Me.ckModifier.TabIndex = 3
        Me.ckModifier.Text = "Modifier Required"
        Me.ckModifier.UseVisualStyleBackColor = True
        '
        'ck5thDigit
        '
        Me.ck5thDigit.AutoSize = True
        Me.ck5thDigit.Location = New System.Drawing.Point(223, 89)
        Me.ck5thDigit.Name = "ck5thDigit"
        Me.ck5thDigit.Size = New System.Drawing.Size(106, 18)
        Me.ck5thDigit.TabIndex = 4
        Me.ck5thDigit.Text = "5th digit required"
        Me.ck5thDigit.UseVisualStyleBackColor = True
        '
        'txtDxCode
        '
        Me.txtDxCode.Location = New System.Drawing.Point(97, 66)
        Me.txtDxCode.Name = "txtDxCode"
        Me.txtDxCode.Size = New System.Drawing.Size(111, 20)
        Me.txtDxCode.TabIndex = 2
        '
        'frmDxCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(459, 158)
        Me.Controls.Add(Me.txtDxCode)
        Me.Controls.Add(Me.ck5thDigit)
        Me.Controls.Add(Me.ckModifier)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtQCode)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.cmdLookup)
        Me.Controls.Add(Me.lblQCode)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.fraExpired)
        Me.Controls.Add(Me.lblDxCode)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDxCodes"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Diagnosis Codes"
        Me.fraExpired.ResumeLayout(False)
        Me.fraExpired.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents txtDescription As System.Windows.Forms.TextBox
	Friend WithEvents txtQCode As System.Windows.Forms.TextBox
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cmdDelete As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents cmdLast As System.Windows.Forms.Button
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdPrev As System.Windows.Forms.Button
    Public WithEvents cmdFirst As System.Windows.Forms.Button
    Public WithEvents cmdLookup As System.Windows.Forms.Button
	Public WithEvents lblQCode As System.Windows.Forms.Label
	Public WithEvents lblDescription As System.Windows.Forms.Label
	Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents ckModifier As System.Windows.Forms.CheckBox
    Friend WithEvents ck5thDigit As System.Windows.Forms.CheckBox
    Friend WithEvents txtDxCode As System.Windows.Forms.TextBox
	Friend WithEvents txtExpired As System.Windows.Forms.MaskedTextBox
	Friend WithEvents dtpExpired As System.Windows.Forms.DateTimePicker
#End Region
End Class
