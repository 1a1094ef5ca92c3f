<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuths
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents txtNote As System.Windows.Forms.TextBox
    Public WithEvents txtAuth As System.Windows.Forms.TextBox
    Public WithEvents lblRemaining As System.Windows.Forms.Label
    Public WithEvents lblAllowed As System.Windows.Forms.Label
    Public WithEvents lblUsed As System.Windows.Forms.Label
    Public WithEvents lblRemain As System.Windows.Forms.Label
    Public WithEvents fraVisits As System.Windows.Forms.GroupBox
    Public WithEvents lblInsType As System.Windows.Forms.Label
    Public WithEvents lblID As System.Windows.Forms.Label
    Public WithEvents lblPt As System.Windows.Forms.Label
    Public WithEvents lblExp As System.Windows.Forms.Label
    Public WithEvents lblNote As System.Windows.Forms.Label
    Public WithEvents lblAuth As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.txtAuth = New System.Windows.Forms.TextBox()
        Me.fraVisits = New System.Windows.Forms.GroupBox()
        Me.udAllowed = New System.Windows.Forms.NumericUpDown()
        Me.udUsed = New System.Windows.Forms.NumericUpDown()
        Me.lblRemaining = New System.Windows.Forms.Label()
        Me.lblAllowed = New System.Windows.Forms.Label()
        Me.lblUsed = New System.Windows.Forms.Label()
        Me.lblRemain = New System.Windows.Forms.Label()
        Me.lblInsType = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblPt = New System.Windows.Forms.Label()
        Me.lblExp = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.lblAuth = New System.Windows.Forms.Label()
        Me.txtExpirationDate = New System.Windows.Forms.MaskedTextBox()
        Me.dtpExpires = New System.Windows.Forms.DateTimePicker()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.fraVisits.SuspendLayout()
        CType(Me.udAllowed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtNote
        '
        Me.txtNote.AcceptsReturn = True
        Me.txtNote.BackColor = System.Drawing.SystemColors.Window
        Me.txtNote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNote.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNote.Location = New System.Drawing.Point(108, 32)
        Me.txtNote.MaxLength = 0
        Me.txtNote.Name = "txtNote"
        Me.txtNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNote.Size = New System.Drawing.Size(237, 20)
        Me.txtNote.TabIndex = 1
        '
        'txtAuth
        '
        Me.txtAuth.AcceptsReturn = True
        Me.txtAuth.BackColor = System.Drawing.SystemColors.Window
        Me.txtAuth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAuth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAuth.Location = New System.Drawing.Point(108, 8)
        Me.txtAuth.MaxLength = 0
        Me.txtAuth.Name = "txtAuth"
        Me.txtAuth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAuth.Size = New System.Drawing.Size(237, 20)
        Me.txtAuth.TabIndex = 0
        '
        'fraVisits
        '
        Me.fraVisits.BackColor = System.Drawing.SystemColors.Control
        Me.fraVisits.Controls.Add(Me.udAllowed)
        Me.fraVisits.Controls.Add(Me.udUsed)
        Me.fraVisits.Controls.Add(Me.lblRemaining)
        Me.fraVisits.Controls.Add(Me.lblAllowed)
        Me.fraVisits.Controls.Add(Me.lblUsed)
        Me.fraVisits.Controls.Add(Me.lblRemain)
        Me.fraVisits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraVisits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraVisits.Location = New System.Drawing.Point(8, 80)
        Me.fraVisits.Name = "fraVisits"
        Me.fraVisits.Padding = New System.Windows.Forms.Padding(0)
        Me.fraVisits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraVisits.Size = New System.Drawing.Size(337, 49)
        Me.fraVisits.TabIndex = 8
        Me.fraVisits.TabStop = False
        Me.fraVisits.Text = "Visits"
        '
        'udAllowed
        '
        Me.udAllowed.Location = New System.Drawing.Point(92, 17)
        Me.udAllowed.Name = "udAllowed"
        Me.udAllowed.Size = New System.Drawing.Size(45, 20)
        Me.udAllowed.TabIndex = 0
        '
        'udUsed
        '
        Me.udUsed.Location = New System.Drawing.Point(182, 16)
        Me.udUsed.Name = "udUsed"
        Me.udUsed.Size = New System.Drawing.Size(46, 20)
        Me.udUsed.TabIndex = 1
        '
        'lblRemaining
        '
        Me.lblRemaining.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblRemaining.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemaining.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemaining.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemaining.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemaining.Location = New System.Drawing.Point(291, 16)
        Me.lblRemaining.Name = "lblRemaining"
        Me.lblRemaining.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemaining.Size = New System.Drawing.Size(25, 19)
        Me.lblRemaining.TabIndex = 17
        '
        'lblAllowed
        '
        Me.lblAllowed.BackColor = System.Drawing.SystemColors.Control
        Me.lblAllowed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAllowed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllowed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAllowed.Location = New System.Drawing.Point(43, 19)
        Me.lblAllowed.Name = "lblAllowed"
        Me.lblAllowed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAllowed.Size = New System.Drawing.Size(52, 17)
        Me.lblAllowed.TabIndex = 13
        Me.lblAllowed.Text = "Allowed"
        '
        'lblUsed
        '
        Me.lblUsed.BackColor = System.Drawing.SystemColors.Control
        Me.lblUsed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUsed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUsed.Location = New System.Drawing.Point(148, 19)
        Me.lblUsed.Name = "lblUsed"
        Me.lblUsed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUsed.Size = New System.Drawing.Size(33, 17)
        Me.lblUsed.TabIndex = 12
        Me.lblUsed.Text = "Used"
        '
        'lblRemain
        '
        Me.lblRemain.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemain.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemain.Location = New System.Drawing.Point(235, 17)
        Me.lblRemain.Name = "lblRemain"
        Me.lblRemain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemain.Size = New System.Drawing.Size(57, 17)
        Me.lblRemain.TabIndex = 11
        Me.lblRemain.Text = "Remaining"
        '
        'lblInsType
        '
        Me.lblInsType.BackColor = System.Drawing.SystemColors.Control
        Me.lblInsType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInsType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInsType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInsType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInsType.Location = New System.Drawing.Point(264, 56)
        Me.lblInsType.Name = "lblInsType"
        Me.lblInsType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInsType.Size = New System.Drawing.Size(17, 17)
        Me.lblInsType.TabIndex = 20
        Me.lblInsType.Visible = False
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.SystemColors.Control
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblID.Location = New System.Drawing.Point(216, 56)
        Me.lblID.Name = "lblID"
        Me.lblID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID.Size = New System.Drawing.Size(17, 17)
        Me.lblID.TabIndex = 19
        Me.lblID.Visible = False
        '
        'lblPt
        '
        Me.lblPt.BackColor = System.Drawing.SystemColors.Control
        Me.lblPt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPt.Location = New System.Drawing.Point(240, 56)
        Me.lblPt.Name = "lblPt"
        Me.lblPt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPt.Size = New System.Drawing.Size(17, 17)
        Me.lblPt.TabIndex = 18
        Me.lblPt.Visible = False
        '
        'lblExp
        '
        Me.lblExp.BackColor = System.Drawing.SystemColors.Control
        Me.lblExp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExp.Location = New System.Drawing.Point(8, 56)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExp.Size = New System.Drawing.Size(97, 17)
        Me.lblExp.TabIndex = 16
        Me.lblExp.Text = "Expiration"
        '
        'lblNote
        '
        Me.lblNote.BackColor = System.Drawing.SystemColors.Control
        Me.lblNote.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNote.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNote.Location = New System.Drawing.Point(8, 32)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNote.Size = New System.Drawing.Size(97, 17)
        Me.lblNote.TabIndex = 15
        Me.lblNote.Text = "Note:"
        '
        'lblAuth
        '
        Me.lblAuth.BackColor = System.Drawing.SystemColors.Control
        Me.lblAuth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAuth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAuth.Location = New System.Drawing.Point(8, 8)
        Me.lblAuth.Name = "lblAuth"
        Me.lblAuth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAuth.Size = New System.Drawing.Size(97, 17)
        Me.lblAuth.TabIndex = 14
        Me.lblAuth.Text = "Auth \ Referral"
        '
        'txtExpirationDate
        '
        Me.txtExpirationDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtExpirationDate.Location = New System.Drawing.Point(111, 59)
        Me.txtExpirationDate.Mask = "00/00/0000"
        Me.txtExpirationDate.Name = "txtExpirationDate"
        Me.txtExpirationDate.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtExpirationDate.Size = New System.Drawing.Size(66, 13)
        Me.txtExpirationDate.TabIndex = 2
        Me.txtExpirationDate.ValidatingType = GetType(Date)
        '
        'dtpExpires
        '
        Me.dtpExpires.CustomFormat = "MM/dd/yyyy"
        Me.dtpExpires.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExpires.Location = New System.Drawing.Point(108, 56)
        Me.dtpExpires.Name = "dtpExpires"
        Me.dtpExpires.Size = New System.Drawing.Size(103, 20)
        Me.dtpExpires.TabIndex = 263
        Me.dtpExpires.TabStop = False
        Me.dtpExpires.Value = New Date(2010, 2, 4, 0, 0, 0, 0)
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(365, 7)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(97, 25)
        Me.cmdOK.TabIndex = 264
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(365, 39)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(97, 25)
        Me.cmdApply.TabIndex = 265
        Me.cmdApply.Text = "&Apply"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(365, 104)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(97, 25)
        Me.cmdCancel.TabIndex = 266
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmAuths
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(469, 137)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtExpirationDate)
        Me.Controls.Add(Me.dtpExpires)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.txtAuth)
        Me.Controls.Add(Me.fraVisits)
        Me.Controls.Add(Me.lblInsType)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblPt)
        Me.Controls.Add(Me.lblExp)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.lblAuth)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmAuths"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Authorizations and Referrals"
        Me.fraVisits.ResumeLayout(False)
        CType(Me.udAllowed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udUsed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents udUsed As System.Windows.Forms.NumericUpDown
    Friend WithEvents udAllowed As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtExpirationDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpExpires As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
