<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalendar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalendar))
        Me.tbrCalendar = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdOK = New System.Windows.Forms.ToolStripButton()
        Me.cal = New System.Windows.Forms.MonthCalendar()
        Me.tbrCalendar.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbrCalendar
        '
        Me.tbrCalendar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrCalendar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdOK})
        Me.tbrCalendar.Location = New System.Drawing.Point(0, 164)
        Me.tbrCalendar.Name = "tbrCalendar"
        Me.tbrCalendar.Size = New System.Drawing.Size(226, 25)
        Me.tbrCalendar.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = False
        Me.cmdCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 22)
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
        Me.cmdOK.Size = New System.Drawing.Size(80, 22)
        Me.cmdOK.Text = "&OK"
        '
        'cal
        '
        Me.cal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cal.Location = New System.Drawing.Point(0, 0)
        Me.cal.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.cal.MaxSelectionCount = 1
        Me.cal.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.cal.Name = "cal"
        Me.cal.TabIndex = 1
        Me.cal.TabStop = False
        '
        'frmCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(226, 189)
        Me.ControlBox = False
        Me.Controls.Add(Me.cal)
        Me.Controls.Add(Me.tbrCalendar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmCalendar"
        Me.Text = "Select a Date"
        Me.tbrCalendar.ResumeLayout(False)
        Me.tbrCalendar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrCalendar As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents cal As System.Windows.Forms.MonthCalendar
End Class
