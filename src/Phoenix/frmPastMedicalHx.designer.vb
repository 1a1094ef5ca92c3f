<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPastMedicalHx
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.cmdLookup = New System.Windows.Forms.Button()
		Me.cmdLast = New System.Windows.Forms.Button()
		Me.cmdNext = New System.Windows.Forms.Button()
		Me.cmdPrev = New System.Windows.Forms.Button()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdFirst = New System.Windows.Forms.Button()
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.cmdDelete = New System.Windows.Forms.Button()
		Me.cmdNew = New System.Windows.Forms.Button()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtQCode = New System.Windows.Forms.TextBox()
		Me.txtDescription = New System.Windows.Forms.TextBox()
		Me.lblID = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'cmdLookup
		'
		Me.cmdLookup.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdLookup.Location = New System.Drawing.Point(215, 7)
		Me.cmdLookup.Name = "cmdLookup"
		Me.cmdLookup.Size = New System.Drawing.Size(25, 21)
		Me.cmdLookup.TabIndex = 49
		Me.cmdLookup.Text = "..."
		Me.cmdLookup.UseVisualStyleBackColor = True
		'
		'cmdLast
		'
		Me.cmdLast.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdLast.Location = New System.Drawing.Point(419, 5)
		Me.cmdLast.Name = "cmdLast"
		Me.cmdLast.Size = New System.Drawing.Size(25, 25)
		Me.cmdLast.TabIndex = 54
		Me.cmdLast.Text = ">|"
		Me.cmdLast.UseVisualStyleBackColor = True
		'
		'cmdNext
		'
		Me.cmdNext.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdNext.Location = New System.Drawing.Point(395, 5)
		Me.cmdNext.Name = "cmdNext"
		Me.cmdNext.Size = New System.Drawing.Size(25, 25)
		Me.cmdNext.TabIndex = 53
		Me.cmdNext.Text = ">"
		Me.cmdNext.UseVisualStyleBackColor = True
		'
		'cmdPrev
		'
		Me.cmdPrev.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdPrev.Location = New System.Drawing.Point(371, 5)
		Me.cmdPrev.Name = "cmdPrev"
		Me.cmdPrev.Size = New System.Drawing.Size(25, 25)
		Me.cmdPrev.TabIndex = 52
		Me.cmdPrev.Text = "<"
		Me.cmdPrev.UseVisualStyleBackColor = True
		'
		'cmdFirst
		'
		Me.cmdFirst.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdFirst.Location = New System.Drawing.Point(347, 5)
		Me.cmdFirst.Name = "cmdFirst"
		Me.cmdFirst.Size = New System.Drawing.Size(25, 25)
		Me.cmdFirst.TabIndex = 51
		Me.cmdFirst.Text = "|<"
		Me.cmdFirst.UseVisualStyleBackColor = True
		'
		'cmdClose
		'
		Me.cmdClose.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdClose.Location = New System.Drawing.Point(346, 140)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.Size = New System.Drawing.Size(97, 23)
		Me.cmdClose.TabIndex = 58
		Me.cmdClose.Text = "&Close"
		Me.cmdClose.UseVisualStyleBackColor = True
		'
		'cmdSave
		'
		Me.cmdSave.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdSave.Location = New System.Drawing.Point(346, 57)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(97, 23)
		Me.cmdSave.TabIndex = 56
		Me.cmdSave.Text = "&Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		'
		'cmdDelete
		'
		Me.cmdDelete.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdDelete.Location = New System.Drawing.Point(346, 83)
		Me.cmdDelete.Name = "cmdDelete"
		Me.cmdDelete.Size = New System.Drawing.Size(97, 23)
		Me.cmdDelete.TabIndex = 57
		Me.cmdDelete.Text = "&Delete"
		Me.cmdDelete.UseVisualStyleBackColor = True
		'
		'cmdNew
		'
		Me.cmdNew.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.cmdNew.Location = New System.Drawing.Point(346, 31)
		Me.cmdNew.Name = "cmdNew"
		Me.cmdNew.Size = New System.Drawing.Size(97, 23)
		Me.cmdNew.TabIndex = 55
		Me.cmdNew.Text = "&New"
		Me.cmdNew.UseVisualStyleBackColor = True
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(10, 42)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(60, 13)
		Me.Label2.TabIndex = 61
		Me.Label2.Text = "Description"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(11, 11)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(63, 13)
		Me.Label1.TabIndex = 60
		Me.Label1.Text = "Quick Code"
		'
		'txtQCode
		'
		Me.txtQCode.Location = New System.Drawing.Point(86, 8)
		Me.txtQCode.MaxLength = 20
		Me.txtQCode.Name = "txtQCode"
		Me.txtQCode.Size = New System.Drawing.Size(130, 20)
		Me.txtQCode.TabIndex = 48
		'
		'txtDescription
		'
		Me.txtDescription.Location = New System.Drawing.Point(86, 39)
		Me.txtDescription.MaxLength = 50
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.Size = New System.Drawing.Size(222, 20)
		Me.txtDescription.TabIndex = 50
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
		Me.lblID.TabIndex = 59
		Me.lblID.Visible = False
		'
		'frmPastMedicalHx
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(455, 169)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdLookup)
		Me.Controls.Add(Me.cmdLast)
		Me.Controls.Add(Me.cmdNext)
		Me.Controls.Add(Me.cmdPrev)
		Me.Controls.Add(Me.cmdFirst)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdDelete)
		Me.Controls.Add(Me.cmdNew)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtQCode)
		Me.Controls.Add(Me.txtDescription)
		Me.Controls.Add(Me.lblID)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Name = "frmPastMedicalHx"
		Me.Text = "Past Medical History Picklist"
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
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtQCode As System.Windows.Forms.TextBox
	Friend WithEvents txtDescription As System.Windows.Forms.TextBox
	Public WithEvents lblID As System.Windows.Forms.Label
#End Region
End Class
