<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuicklist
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuicklist))
        Me.gbExpandedText = New System.Windows.Forms.GroupBox()
        Me.flxItems = New System.Windows.Forms.DataGridView()
        Me.Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrList = New System.Windows.Forms.ToolStrip()
        Me.cmdAddItem = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddClickText = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddPicklist = New System.Windows.Forms.ToolStripButton()
        Me.cmdRemoveItem = New System.Windows.Forms.ToolStripButton()
        Me.cmdDown = New System.Windows.Forms.ToolStripButton()
        Me.cmdUp = New System.Windows.Forms.ToolStripButton()
        Me.cmdLookup = New System.Windows.Forms.Button()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtDisplayText = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.cmdAddField = New System.Windows.Forms.ToolStripButton()
        Me.gbExpandedText.SuspendLayout()
        CType(Me.flxItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrList.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbExpandedText
        '
        Me.gbExpandedText.Controls.Add(Me.flxItems)
        Me.gbExpandedText.Controls.Add(Me.tbrList)
        Me.gbExpandedText.Location = New System.Drawing.Point(94, 35)
        Me.gbExpandedText.Name = "gbExpandedText"
        Me.gbExpandedText.Size = New System.Drawing.Size(327, 210)
        Me.gbExpandedText.TabIndex = 93
        Me.gbExpandedText.TabStop = False
        '
        'flxItems
        '
        Me.flxItems.AllowUserToAddRows = False
        Me.flxItems.AllowUserToDeleteRows = False
        Me.flxItems.BackgroundColor = System.Drawing.Color.White
        Me.flxItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.flxItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxItems.ColumnHeadersVisible = False
        Me.flxItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Item})
        Me.flxItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxItems.Location = New System.Drawing.Point(3, 41)
        Me.flxItems.Name = "flxItems"
        Me.flxItems.RowHeadersVisible = False
        Me.flxItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxItems.Size = New System.Drawing.Size(321, 166)
        Me.flxItems.TabIndex = 65
        '
        'Item
        '
        Me.Item.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Item.HeaderText = "List Item"
        Me.Item.Name = "Item"
        '
        'tbrList
        '
        Me.tbrList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAddItem, Me.cmdAddClickText, Me.cmdAddPicklist, Me.cmdAddField, Me.cmdRemoveItem, Me.cmdDown, Me.cmdUp})
        Me.tbrList.Location = New System.Drawing.Point(3, 16)
        Me.tbrList.Name = "tbrList"
        Me.tbrList.Size = New System.Drawing.Size(321, 25)
        Me.tbrList.TabIndex = 64
        '
        'cmdAddItem
        '
        Me.cmdAddItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddItem.Image = My.Resources.Resources.add
        Me.cmdAddItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddItem.Name = "cmdAddItem"
        Me.cmdAddItem.Size = New System.Drawing.Size(23, 22)
        Me.cmdAddItem.Text = "Add Item"
        '
        'cmdAddClickText
        '
        Me.cmdAddClickText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddClickText.Image = My.Resources.Resources.magic
        Me.cmdAddClickText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddClickText.Name = "cmdAddClickText"
        Me.cmdAddClickText.Size = New System.Drawing.Size(23, 22)
        Me.cmdAddClickText.Text = "Add ClickText"
        '
        'cmdAddPicklist
        '
        Me.cmdAddPicklist.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddPicklist.Image = My.Resources.Resources.add_list
        Me.cmdAddPicklist.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddPicklist.Name = "cmdAddPicklist"
        Me.cmdAddPicklist.Size = New System.Drawing.Size(23, 22)
        Me.cmdAddPicklist.Text = "Add Quicklist"
        '
        'cmdRemoveItem
        '
        Me.cmdRemoveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdRemoveItem.Image = My.Resources.Resources.delete
        Me.cmdRemoveItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRemoveItem.Name = "cmdRemoveItem"
        Me.cmdRemoveItem.Size = New System.Drawing.Size(23, 22)
        Me.cmdRemoveItem.Text = "Remove Item"
        '
        'cmdDown
        '
        Me.cmdDown.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDown.Image = My.Resources.Resources.down
        Me.cmdDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(23, 22)
        Me.cmdDown.Text = "Down"
        '
        'cmdUp
        '
        Me.cmdUp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdUp.Image = My.Resources.Resources.up
        Me.cmdUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(23, 22)
        Me.cmdUp.Text = "Up"
        '
        'cmdLookup
        '
        Me.cmdLookup.Location = New System.Drawing.Point(393, 8)
        Me.cmdLookup.Name = "cmdLookup"
        Me.cmdLookup.Size = New System.Drawing.Size(25, 21)
        Me.cmdLookup.TabIndex = 89
        Me.cmdLookup.TabStop = False
        Me.cmdLookup.Text = "..."
        Me.cmdLookup.UseVisualStyleBackColor = True
        '
        'cmdLast
        '
        Me.cmdLast.Location = New System.Drawing.Point(510, 6)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(25, 25)
        Me.cmdLast.TabIndex = 84
        Me.cmdLast.Text = ">|"
        Me.cmdLast.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(486, 6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(25, 25)
        Me.cmdNext.TabIndex = 83
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdFirst
        '
        Me.cmdFirst.Location = New System.Drawing.Point(438, 6)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(25, 25)
        Me.cmdFirst.TabIndex = 81
        Me.cmdFirst.Text = "|<"
        Me.cmdFirst.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(462, 6)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(25, 25)
        Me.cmdPrev.TabIndex = 82
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(438, 217)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(97, 25)
        Me.cmdClose.TabIndex = 88
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(437, 66)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(97, 25)
        Me.cmdSave.TabIndex = 86
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(437, 92)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(97, 25)
        Me.cmdDelete.TabIndex = 87
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(438, 40)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(97, 25)
        Me.cmdNew.TabIndex = 85
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(6, 42)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(51, 13)
        Me.lblMessage.TabIndex = 92
        Me.lblMessage.Text = "List Items"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Display Text"
        '
        'txtDisplayText
        '
        Me.txtDisplayText.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDisplayText.Location = New System.Drawing.Point(94, 9)
        Me.txtDisplayText.MaxLength = 50
        Me.txtDisplayText.Name = "txtDisplayText"
        Me.txtDisplayText.Size = New System.Drawing.Size(303, 20)
        Me.txtDisplayText.TabIndex = 80
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.SystemColors.Control
        Me.lblID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblID.Location = New System.Drawing.Point(243, 12)
        Me.lblID.Name = "lblID"
        Me.lblID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID.Size = New System.Drawing.Size(41, 17)
        Me.lblID.TabIndex = 90
        Me.lblID.Visible = False
        '
        'cmdAddField
        '
        Me.cmdAddField.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddField.Image = My.Resources.Resources.text_32x32
        Me.cmdAddField.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddField.Name = "cmdAddField"
        Me.cmdAddField.Size = New System.Drawing.Size(23, 22)
        Me.cmdAddField.Text = "Add &Field"
        '
        'frmQuicklist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 250)
        Me.Controls.Add(Me.gbExpandedText)
        Me.Controls.Add(Me.cmdLookup)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDisplayText)
        Me.Controls.Add(Me.lblID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmQuicklist"
        Me.Text = "Quicklists"
        Me.gbExpandedText.ResumeLayout(False)
        Me.gbExpandedText.PerformLayout()
        CType(Me.flxItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrList.ResumeLayout(False)
        Me.tbrList.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbExpandedText As System.Windows.Forms.GroupBox
    Friend WithEvents tbrList As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAddClickText As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAddPicklist As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLookup As System.Windows.Forms.Button
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtDisplayText As System.Windows.Forms.TextBox
    Public WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents cmdAddItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRemoveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents flxItems As System.Windows.Forms.DataGridView
    Friend WithEvents cmdDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents Item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdAddField As System.Windows.Forms.ToolStripButton
End Class
