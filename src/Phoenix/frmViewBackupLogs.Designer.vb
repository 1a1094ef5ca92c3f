<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewBackupLogs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewBackupLogs))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.lblBackupDescription = New System.Windows.Forms.ToolStripLabel
        Me.cboShow = New System.Windows.Forms.ToolStripComboBox
        Me.tbrBottom = New System.Windows.Forms.ToolStrip
        Me.cmdOK = New System.Windows.Forms.ToolStripButton
        Me.rtbLog = New System.Windows.Forms.RichTextBox
        Me.rtbErrors = New System.Windows.Forms.RichTextBox
        Me.ToolStrip1.SuspendLayout()
        Me.tbrBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblBackupDescription, Me.cboShow})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(588, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'lblBackupDescription
        '
        Me.lblBackupDescription.Name = "lblBackupDescription"
        Me.lblBackupDescription.Size = New System.Drawing.Size(0, 22)
        '
        'cboShow
        '
        Me.cboShow.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cboShow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShow.Items.AddRange(New Object() {"Full Log", "Errors Only"})
        Me.cboShow.Name = "cboShow"
        Me.cboShow.Size = New System.Drawing.Size(121, 25)
        '
        'tbrBottom
        '
        Me.tbrBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdOK})
        Me.tbrBottom.Location = New System.Drawing.Point(0, 382)
        Me.tbrBottom.Name = "tbrBottom"
        Me.tbrBottom.Size = New System.Drawing.Size(588, 25)
        Me.tbrBottom.TabIndex = 1
        Me.tbrBottom.Text = "ToolStrip2"
        '
        'cmdOK
        '
        Me.cmdOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdOK.AutoSize = False
        Me.cmdOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(100, 22)
        Me.cmdOK.Text = "&OK"
        '
        'rtbLog
        '
        Me.rtbLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbLog.Location = New System.Drawing.Point(0, 25)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.Size = New System.Drawing.Size(588, 357)
        Me.rtbLog.TabIndex = 2
        Me.rtbLog.Text = ""
        '
        'rtbErrors
        '
        Me.rtbErrors.Location = New System.Drawing.Point(-1333, 155)
        Me.rtbErrors.Name = "rtbErrors"
        Me.rtbErrors.Size = New System.Drawing.Size(100, 96)
        Me.rtbErrors.TabIndex = 3
        Me.rtbErrors.Text = ""
        '
        'frmViewBackupLogs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 407)
        Me.Controls.Add(Me.rtbErrors)
        Me.Controls.Add(Me.rtbLog)
        Me.Controls.Add(Me.tbrBottom)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewBackupLogs"
        Me.Text = "View Backup Logs"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tbrBottom.ResumeLayout(False)
        Me.tbrBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbrBottom As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents rtbLog As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbErrors As System.Windows.Forms.RichTextBox
    Friend WithEvents lblBackupDescription As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboShow As System.Windows.Forms.ToolStripComboBox
End Class
