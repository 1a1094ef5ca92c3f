<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickPickOther
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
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
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickPickOther))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.cmdAdd = New System.Windows.Forms.ToolStripButton
Me.cmdEdit = New System.Windows.Forms.ToolStripButton
Me.cmdDelete = New System.Windows.Forms.ToolStripButton
Me.cmdDown = New System.Windows.Forms.ToolStripButton
Me.cmdOK = New System.Windows.Forms.Button
Me.cmdCancel = New System.Windows.Forms.Button
Me.lstQP = New System.Windows.Forms.ListBox
Me.tbrQuickPick = New System.Windows.Forms.ToolStrip
Me.cmdUp = New System.Windows.Forms.ToolStripButton
Me.gbQuickPick = New System.Windows.Forms.GroupBox
Me.Label1 = New System.Windows.Forms.Label
Me.tbrQuickPick.SuspendLayout()
Me.gbQuickPick.SuspendLayout()
Me.SuspendLayout()
'
'cmdAdd
'
Me.cmdAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.cmdAdd.Image = My.Resources.Resources.add
Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
Me.cmdAdd.Name = "cmdAdd"
Me.cmdAdd.Size = New System.Drawing.Size(23, 22)
Me.cmdAdd.Text = "Add"
'
'cmdEdit
'
Me.cmdEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.cmdEdit.Image = My.Resources.Resources.edit_32x32
Me.cmdEdit.ImageTransparentColor = System.Drawing.Color.Magenta
Me.cmdEdit.Name = "cmdEdit"
Me.cmdEdit.Size = New System.Drawing.Size(23, 22)
Me.cmdEdit.Text = "&Edit"
'
'cmdDelete
'
Me.cmdDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.cmdDelete.Image = My.Resources.Resources.delete
Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
Me.cmdDelete.Name = "cmdDelete"
Me.cmdDelete.Size = New System.Drawing.Size(23, 22)
Me.cmdDelete.Text = "Remove"
'
'cmdDown
'
Me.cmdDown.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
Me.cmdDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.cmdDown.Image = My.Resources.Resources.down
Me.cmdDown.ImageTransparentColor = System.Drawing.Color.Magenta
Me.cmdDown.Name = "cmdDown"
Me.cmdDown.Size = New System.Drawing.Size(23, 22)
Me.cmdDown.Text = "Move Down"
'
'cmdOK
'
Me.cmdOK.Location = New System.Drawing.Point(220, 239)
Me.cmdOK.Name = "cmdOK"
Me.cmdOK.Size = New System.Drawing.Size(97, 29)
Me.cmdOK.TabIndex = 16
Me.cmdOK.Text = "&OK"
Me.cmdOK.UseVisualStyleBackColor = True
'
'cmdCancel
'
Me.cmdCancel.Location = New System.Drawing.Point(18, 239)
Me.cmdCancel.Name = "cmdCancel"
Me.cmdCancel.Size = New System.Drawing.Size(97, 29)
Me.cmdCancel.TabIndex = 15
Me.cmdCancel.Text = "&Cancel"
Me.cmdCancel.UseVisualStyleBackColor = True
'
'lstQP
'
Me.lstQP.BackColor = System.Drawing.SystemColors.Window
Me.lstQP.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.lstQP.ColumnWidth = 70
Me.lstQP.Cursor = System.Windows.Forms.Cursors.Default
Me.lstQP.Dock = System.Windows.Forms.DockStyle.Fill
Me.lstQP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lstQP.ForeColor = System.Drawing.SystemColors.WindowText
Me.lstQP.ItemHeight = 14
Me.lstQP.Items.AddRange(New Object() {"Annually", "Daily", "Degrees", "Grams", "Monthly", "Ounces", "Pounds", "Resistance", "ROM", "Tolerance", "Weekly"})
Me.lstQP.Location = New System.Drawing.Point(3, 41)
Me.lstQP.MultiColumn = True
Me.lstQP.Name = "lstQP"
Me.lstQP.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lstQP.Size = New System.Drawing.Size(296, 140)
Me.lstQP.TabIndex = 0
'
'tbrQuickPick
'
Me.tbrQuickPick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAdd, Me.cmdEdit, Me.cmdDelete, Me.cmdDown, Me.cmdUp})
Me.tbrQuickPick.Location = New System.Drawing.Point(3, 16)
Me.tbrQuickPick.Name = "tbrQuickPick"
Me.tbrQuickPick.Size = New System.Drawing.Size(296, 25)
Me.tbrQuickPick.TabIndex = 0
Me.tbrQuickPick.Text = "ToolStrip1"
'
'cmdUp
'
Me.cmdUp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
Me.cmdUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.cmdUp.Image = My.Resources.Resources.up
Me.cmdUp.ImageTransparentColor = System.Drawing.Color.Magenta
Me.cmdUp.Name = "cmdUp"
Me.cmdUp.Size = New System.Drawing.Size(23, 22)
Me.cmdUp.Text = "Move Up"
'
'gbQuickPick
'
Me.gbQuickPick.Controls.Add(Me.lstQP)
Me.gbQuickPick.Controls.Add(Me.tbrQuickPick)
Me.gbQuickPick.Location = New System.Drawing.Point(12, 45)
Me.gbQuickPick.Name = "gbQuickPick"
Me.gbQuickPick.Size = New System.Drawing.Size(302, 188)
Me.gbQuickPick.TabIndex = 14
Me.gbQuickPick.TabStop = False
'
'Label1
'
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(12, 9)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(249, 33)
Me.Label1.TabIndex = 13
Me.Label1.Text = "This screen allows you to set up the items displayed in the quickpick dialog box u" & _
    "nder ""other"""
'
'frmQuickPickOther
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(326, 280)
Me.Controls.Add(Me.cmdOK)
Me.Controls.Add(Me.cmdCancel)
Me.Controls.Add(Me.gbQuickPick)
Me.Controls.Add(Me.Label1)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.KeyPreview = True
Me.Name = "frmQuickPickOther"
Me.Text = "Quick Pick Other"
Me.tbrQuickPick.ResumeLayout(False)
Me.tbrQuickPick.PerformLayout()
Me.gbQuickPick.ResumeLayout(False)
Me.gbQuickPick.PerformLayout()
Me.ResumeLayout(False)

End Sub
	Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDown As System.Windows.Forms.ToolStripButton
	Friend WithEvents cmdOK As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lstQP As System.Windows.Forms.ListBox
	Friend WithEvents tbrQuickPick As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdUp As System.Windows.Forms.ToolStripButton
	Friend WithEvents gbQuickPick As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
