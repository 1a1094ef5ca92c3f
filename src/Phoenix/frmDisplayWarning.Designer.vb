<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplayWarning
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.rtbMessages = New System.Windows.Forms.RichTextBox()
        Me.txtResponse = New System.Windows.Forms.TextBox()
        Me.lblResponse = New System.Windows.Forms.Label()
        Me.lblInvalidPassword = New System.Windows.Forms.Label()
        Me.lblBottom = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(599, 32)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Warning"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(484, 720)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(99, 26)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'rtbMessages
        '
        Me.rtbMessages.BackColor = System.Drawing.SystemColors.Control
        Me.rtbMessages.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbMessages.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbMessages.Location = New System.Drawing.Point(12, 36)
        Me.rtbMessages.Name = "rtbMessages"
        Me.rtbMessages.ReadOnly = True
        Me.rtbMessages.Size = New System.Drawing.Size(575, 668)
        Me.rtbMessages.TabIndex = 2
        Me.rtbMessages.Text = ""
        '
        'txtResponse
        '
        Me.txtResponse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResponse.Location = New System.Drawing.Point(297, 725)
        Me.txtResponse.Name = "txtResponse"
        Me.txtResponse.Size = New System.Drawing.Size(166, 20)
        Me.txtResponse.TabIndex = 3
        '
        'lblResponse
        '
        Me.lblResponse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResponse.AutoSize = True
        Me.lblResponse.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblResponse.Location = New System.Drawing.Point(9, 728)
        Me.lblResponse.Name = "lblResponse"
        Me.lblResponse.Size = New System.Drawing.Size(283, 13)
        Me.lblResponse.TabIndex = 4
        Me.lblResponse.Text = "Please Enter Your Password to Acknowledge this Warning"
        '
        'lblInvalidPassword
        '
        Me.lblInvalidPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInvalidPassword.AutoSize = True
        Me.lblInvalidPassword.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblInvalidPassword.ForeColor = System.Drawing.Color.Red
        Me.lblInvalidPassword.Location = New System.Drawing.Point(332, 711)
        Me.lblInvalidPassword.Name = "lblInvalidPassword"
        Me.lblInvalidPassword.Size = New System.Drawing.Size(90, 13)
        Me.lblInvalidPassword.TabIndex = 5
        Me.lblInvalidPassword.Text = "Invalid Password!"
        '
        'lblBottom
        '
        Me.lblBottom.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBottom.Location = New System.Drawing.Point(0, 707)
        Me.lblBottom.Name = "lblBottom"
        Me.lblBottom.Size = New System.Drawing.Size(599, 44)
        Me.lblBottom.TabIndex = 6
        Me.lblBottom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDisplayWarning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 751)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblInvalidPassword)
        Me.Controls.Add(Me.txtResponse)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblResponse)
        Me.Controls.Add(Me.lblBottom)
        Me.Controls.Add(Me.rtbMessages)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmDisplayWarning"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents rtbMessages As System.Windows.Forms.RichTextBox
    Friend WithEvents txtResponse As System.Windows.Forms.TextBox
    Friend WithEvents lblResponse As System.Windows.Forms.Label
    Friend WithEvents lblInvalidPassword As System.Windows.Forms.Label
    Friend WithEvents lblBottom As System.Windows.Forms.Label
End Class
