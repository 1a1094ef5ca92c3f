<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportMessagebox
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
        Me.cmdOverwrite = New System.Windows.Forms.Button()
        Me.cmdSkip = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ckRemember = New System.Windows.Forms.CheckBox()
        Me.lblAsk = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdOverwrite
        '
        Me.cmdOverwrite.Location = New System.Drawing.Point(115, 123)
        Me.cmdOverwrite.Name = "cmdOverwrite"
        Me.cmdOverwrite.Size = New System.Drawing.Size(104, 31)
        Me.cmdOverwrite.TabIndex = 0
        Me.cmdOverwrite.Text = "&Overwrite"
        Me.cmdOverwrite.UseVisualStyleBackColor = True
        '
        'cmdSkip
        '
        Me.cmdSkip.Location = New System.Drawing.Point(225, 123)
        Me.cmdSkip.Name = "cmdSkip"
        Me.cmdSkip.Size = New System.Drawing.Size(104, 31)
        Me.cmdSkip.TabIndex = 2
        Me.cmdSkip.Text = "&Skip"
        Me.cmdSkip.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(5, 123)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 31)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "&Cancel Import"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'ckRemember
        '
        Me.ckRemember.AutoSize = True
        Me.ckRemember.Location = New System.Drawing.Point(65, 90)
        Me.ckRemember.Name = "ckRemember"
        Me.ckRemember.Size = New System.Drawing.Size(223, 17)
        Me.ckRemember.TabIndex = 5
        Me.ckRemember.Text = "&Default this selection and don't ask again."
        Me.ckRemember.UseVisualStyleBackColor = True
        '
        'lblAsk
        '
        Me.lblAsk.Location = New System.Drawing.Point(7, 20)
        Me.lblAsk.Name = "lblAsk"
        Me.lblAsk.Size = New System.Drawing.Size(317, 58)
        Me.lblAsk.TabIndex = 6
        Me.lblAsk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmImportMessagebox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 160)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAsk)
        Me.Controls.Add(Me.ckRemember)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSkip)
        Me.Controls.Add(Me.cmdOverwrite)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmImportMessagebox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Therapy Reports Pro Import"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdOverwrite As System.Windows.Forms.Button
    Friend WithEvents cmdSkip As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ckRemember As System.Windows.Forms.CheckBox
    Friend WithEvents lblAsk As System.Windows.Forms.Label
End Class
