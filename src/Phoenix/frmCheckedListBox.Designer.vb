<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckedListBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheckedListBox))
        Me.lstBox = New System.Windows.Forms.CheckedListBox()
        Me.tbrOKCancel = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdOK = New System.Windows.Forms.ToolStripButton()
        Me.tbrOKCancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstBox
        '
        Me.lstBox.CheckOnClick = True
        Me.lstBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstBox.FormattingEnabled = True
        Me.lstBox.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.lstBox.Location = New System.Drawing.Point(0, 0)
        Me.lstBox.MultiColumn = True
        Me.lstBox.Name = "lstBox"
        Me.lstBox.Size = New System.Drawing.Size(282, 109)
        Me.lstBox.TabIndex = 0
        '
        'tbrOKCancel
        '
        Me.tbrOKCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrOKCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdOK})
        Me.tbrOKCancel.Location = New System.Drawing.Point(0, 111)
        Me.tbrOKCancel.Name = "tbrOKCancel"
        Me.tbrOKCancel.Size = New System.Drawing.Size(282, 25)
        Me.tbrOKCancel.TabIndex = 1
        Me.tbrOKCancel.Text = "ToolStrip1"
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = False
        Me.cmdCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(50, 22)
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
        Me.cmdOK.Size = New System.Drawing.Size(50, 22)
        Me.cmdOK.Text = "&OK"
        '
        'frmCheckedListBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(282, 136)
        Me.Controls.Add(Me.lstBox)
        Me.Controls.Add(Me.tbrOKCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckedListBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmCheckedListBox"
        Me.tbrOKCancel.ResumeLayout(False)
        Me.tbrOKCancel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents tbrOKCancel As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOK As System.Windows.Forms.ToolStripButton
End Class
