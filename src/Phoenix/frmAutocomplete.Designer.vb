<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAutocomplete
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAutocomplete))
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblTypedText = New System.Windows.Forms.Label()
        Me.txtQCode = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.gbExpandedText = New System.Windows.Forms.GroupBox()
        Me.txtMessage = New System.Windows.Forms.RichTextBox()
        Me.tbrExpandedText = New System.Windows.Forms.ToolStrip()
        Me.cmdAddClickText = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddPicklist = New System.Windows.Forms.ToolStripButton()
        Me.rtbCopy = New System.Windows.Forms.RichTextBox()
        Me.cmdAddField = New System.Windows.Forms.ToolStripButton()
        Me.gbExpandedText.SuspendLayout()
        Me.tbrExpandedText.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdLookup
        '
        Me.cmdLookup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLookup.Location = New System.Drawing.Point(287, 7)
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(25, 21)
        Me.cmdLookup.TabIndex = 75
        Me.cmdLookup.TabStop = False
        Me.cmdLookup.Text = "..."
        Me.cmdLookup.UseVisualStyleBackColor = True
        '
        'cmdLast
        '
        Me.cmdLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLast.Location = New System.Drawing.Point(562, 5)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(25, 24)
        Me.cmdLast.TabIndex = 5
        Me.cmdLast.Text = ">|"
        Me.cmdLast.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Location = New System.Drawing.Point(538, 5)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(25, 24)
        Me.cmdNext.TabIndex = 4
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrev.Location = New System.Drawing.Point(514, 5)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(25, 24)
        Me.cmdPrev.TabIndex = 3
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdFirst
        '
        Me.cmdFirst.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFirst.Location = New System.Drawing.Point(490, 5)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(25, 24)
        Me.cmdFirst.TabIndex = 2
        Me.cmdFirst.Text = "|<"
        Me.cmdFirst.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdClose.Location = New System.Drawing.Point(492, 218)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(97, 24)
        Me.cmdClose.TabIndex = 9
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdSave.Location = New System.Drawing.Point(491, 67)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(97, 24)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdDelete.Location = New System.Drawing.Point(491, 93)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(97, 24)
        Me.cmdDelete.TabIndex = 8
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdNew.Location = New System.Drawing.Point(492, 41)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(97, 24)
        Me.cmdNew.TabIndex = 6
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(10, 41)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(79, 13)
        Me.lblMessage.TabIndex = 78
        Me.lblMessage.Text = "Expanded Text"
        '
        'lblTypedText
        '
        Me.lblTypedText.AutoSize = True
        Me.lblTypedText.Location = New System.Drawing.Point(11, 11)
        Me.lblTypedText.Name = "lblTypedText"
        Me.lblTypedText.Size = New System.Drawing.Size(61, 13)
        Me.lblTypedText.TabIndex = 77
        Me.lblTypedText.Text = "Typed Text"
        '
        'txtQCode
        '
        Me.txtQCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQCode.Location = New System.Drawing.Point(98, 8)
        Me.txtQCode.MaxLength = 20
        Me.txtQCode.Name = "txtQCode"
        Me.txtQCode.Size = New System.Drawing.Size(216, 20)
        Me.txtQCode.TabIndex = 0
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.SystemColors.Control
        Me.lblID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblID.Location = New System.Drawing.Point(247, 11)
        Me.lblID.Name = "lblID"
        Me.lblID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID.Size = New System.Drawing.Size(41, 17)
        Me.lblID.TabIndex = 76
        Me.lblID.Visible = False
        '
        'gbExpandedText
        '
        Me.gbExpandedText.Controls.Add(Me.txtMessage)
        Me.gbExpandedText.Controls.Add(Me.tbrExpandedText)
        Me.gbExpandedText.Location = New System.Drawing.Point(98, 34)
        Me.gbExpandedText.Name = "gbExpandedText"
        Me.gbExpandedText.Size = New System.Drawing.Size(374, 210)
        Me.gbExpandedText.TabIndex = 1
        Me.gbExpandedText.TabStop = False
        '
        'txtMessage
        '
        Me.txtMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMessage.Location = New System.Drawing.Point(3, 41)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(368, 166)
        Me.txtMessage.TabIndex = 1
        Me.txtMessage.Text = ""
        '
        'tbrExpandedText
        '
        Me.tbrExpandedText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddClickText, Me.cmdAddPicklist, Me.cmdAddField})
        Me.tbrExpandedText.Location = New System.Drawing.Point(3, 16)
        Me.tbrExpandedText.Name = "tbrExpandedText"
        Me.tbrExpandedText.Size = New System.Drawing.Size(368, 25)
        Me.tbrExpandedText.TabIndex = 64
        Me.tbrExpandedText.Text = "ToolStrip1"
        '
        'cmdAddClickText
        '
        Me.cmdAddClickText.Image = My.Resources.Resources.magic
        Me.cmdAddClickText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddClickText.Name = "cmdAddClickText"
        Me.cmdAddClickText.Size = New System.Drawing.Size(100, 22)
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
        'rtbCopy
        '
        Me.rtbCopy.Location = New System.Drawing.Point(8, 182)
        Me.rtbCopy.Name = "rtbCopy"
        Me.rtbCopy.Size = New System.Drawing.Size(80, 58)
        Me.rtbCopy.TabIndex = 79
        Me.rtbCopy.Text = ""
        Me.rtbCopy.Visible = False
        '
        'cmdAddField
        '
        Me.cmdAddField.Image = My.Resources.Resources.text_32x32
        Me.cmdAddField.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddField.Name = "cmdAddField"
        Me.cmdAddField.Size = New System.Drawing.Size(77, 22)
        Me.cmdAddField.Text = "Add &Field"
        '
        'frmAutocomplete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 256)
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
        Me.Controls.Add(Me.lblTypedText)
        Me.Controls.Add(Me.txtQCode)
        Me.Controls.Add(Me.lblID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmAutocomplete"
        Me.Text = "Auto Complete Text"
        Me.gbExpandedText.ResumeLayout(False)
        Me.gbExpandedText.PerformLayout()
        Me.tbrExpandedText.ResumeLayout(False)
        Me.tbrExpandedText.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblTypedText As System.Windows.Forms.Label
    Friend WithEvents txtQCode As System.Windows.Forms.TextBox
    Public WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents gbExpandedText As System.Windows.Forms.GroupBox
    Friend WithEvents tbrExpandedText As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAddClickText As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAddPicklist As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtMessage As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbCopy As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdAddField As System.Windows.Forms.ToolStripButton
End Class
