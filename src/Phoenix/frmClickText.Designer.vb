<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClickText
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClickText))
        Me.gbExpandedText = New System.Windows.Forms.GroupBox()
        Me.txtMessage = New System.Windows.Forms.RichTextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdAddClickText = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddPicklist = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddField = New System.Windows.Forms.ToolStripButton()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtQCode = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.rtbCopy = New System.Windows.Forms.RichTextBox()
        Me.gbExpandedText.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbExpandedText
        '
        Me.gbExpandedText.Controls.Add(Me.txtMessage)
        Me.gbExpandedText.Controls.Add(Me.ToolStrip1)
        Me.gbExpandedText.Location = New System.Drawing.Point(90, 32)
        Me.gbExpandedText.Name = "gbExpandedText"
        Me.gbExpandedText.Size = New System.Drawing.Size(382, 221)
        Me.gbExpandedText.TabIndex = 93
        Me.gbExpandedText.TabStop = False
        '
        'txtMessage
        '
        Me.txtMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMessage.Location = New System.Drawing.Point(3, 41)
        Me.txtMessage.MaxLength = 500
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(376, 177)
        Me.txtMessage.TabIndex = 65
        Me.txtMessage.Text = ""
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddClickText, Me.cmdAddPicklist, Me.cmdAddField})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(376, 25)
        Me.ToolStrip1.TabIndex = 64
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdAddClickText
        '
        Me.cmdAddClickText.Image = My.Resources.Resources.magic
        Me.cmdAddClickText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddClickText.Name = "cmdAddClickText"
        Me.cmdAddClickText.Size = New System.Drawing.Size(99, 22)
        Me.cmdAddClickText.Text = "Add ClickText"
        '
        'cmdAddPicklist
        '
        Me.cmdAddPicklist.Image = My.Resources.Resources.add_list
        Me.cmdAddPicklist.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddPicklist.Name = "cmdAddPicklist"
        Me.cmdAddPicklist.Size = New System.Drawing.Size(98, 22)
        Me.cmdAddPicklist.Text = "Add Quicklist"
        '
        'cmdAddField
        '
        Me.cmdAddField.Image = My.Resources.Resources.text_32x32
        Me.cmdAddField.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddField.Name = "cmdAddField"
        Me.cmdAddField.Size = New System.Drawing.Size(77, 22)
        Me.cmdAddField.Text = "Add &Field"
        '
        'cmdLookup
        '
        Me.cmdLookup.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdLookup.Location = New System.Drawing.Point(444, 5)
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(25, 21)
        Me.cmdLookup.TabIndex = 89
        Me.cmdLookup.TabStop = False
        Me.cmdLookup.Text = "..."
        Me.cmdLookup.UseVisualStyleBackColor = True
        '
        'cmdLast
        '
        Me.cmdLast.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdLast.Location = New System.Drawing.Point(555, 3)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(25, 25)
        Me.cmdLast.TabIndex = 84
        Me.cmdLast.Text = ">|"
        Me.cmdLast.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdNext.Location = New System.Drawing.Point(531, 3)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(25, 25)
        Me.cmdNext.TabIndex = 83
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdPrev.Location = New System.Drawing.Point(507, 3)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(25, 25)
        Me.cmdPrev.TabIndex = 82
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdFirst
        '
        Me.cmdFirst.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdFirst.Location = New System.Drawing.Point(483, 3)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(25, 25)
        Me.cmdFirst.TabIndex = 81
        Me.cmdFirst.Text = "|<"
        Me.cmdFirst.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdClose.Location = New System.Drawing.Point(483, 225)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(97, 25)
        Me.cmdClose.TabIndex = 88
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdSave.Location = New System.Drawing.Point(483, 58)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(97, 25)
        Me.cmdSave.TabIndex = 86
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdDelete.Location = New System.Drawing.Point(483, 84)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(97, 25)
        Me.cmdDelete.TabIndex = 87
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdNew.Location = New System.Drawing.Point(484, 32)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(97, 25)
        Me.cmdNew.TabIndex = 85
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(2, 39)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(79, 13)
        Me.lblMessage.TabIndex = 92
        Me.lblMessage.Text = "Expanded Text"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Display Text"
        '
        'txtQCode
        '
        Me.txtQCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQCode.Location = New System.Drawing.Point(90, 6)
        Me.txtQCode.MaxLength = 50
        Me.txtQCode.Name = "txtQCode"
        Me.txtQCode.Size = New System.Drawing.Size(356, 20)
        Me.txtQCode.TabIndex = 80
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.SystemColors.Control
        Me.lblID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblID.Location = New System.Drawing.Point(239, 9)
        Me.lblID.Name = "lblID"
        Me.lblID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID.Size = New System.Drawing.Size(41, 17)
        Me.lblID.TabIndex = 90
        Me.lblID.Visible = False
        '
        'rtbCopy
        '
        Me.rtbCopy.Location = New System.Drawing.Point(7, 192)
        Me.rtbCopy.Name = "rtbCopy"
        Me.rtbCopy.Size = New System.Drawing.Size(80, 58)
        Me.rtbCopy.TabIndex = 94
        Me.rtbCopy.Text = ""
        Me.rtbCopy.Visible = False
        '
        'frmClickText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 265)
        Me.Controls.Add(Me.rtbCopy)
        Me.Controls.Add(Me.gbExpandedText)
        Me.Controls.Add(Me.cmdLookup)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtQCode)
        Me.Controls.Add(Me.lblID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmClickText"
        Me.Text = "ClickText"
        Me.gbExpandedText.ResumeLayout(False)
        Me.gbExpandedText.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbExpandedText As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAddClickText As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAddPicklist As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtQCode As System.Windows.Forms.TextBox
    Public WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents txtMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbCopy As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdAddField As System.Windows.Forms.ToolStripButton
#End Region
End Class
