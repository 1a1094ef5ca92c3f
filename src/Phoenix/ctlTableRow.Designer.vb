<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTableRow
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.chkSelected = New System.Windows.Forms.CheckBox()
        Me.lblTableName = New System.Windows.Forms.Label()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lnkStatus = New System.Windows.Forms.LinkLabel()
        Me.pnlStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkSelected
        '
        Me.chkSelected.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkSelected.Location = New System.Drawing.Point(0, 0)
        Me.chkSelected.Name = "chkSelected"
        Me.chkSelected.Size = New System.Drawing.Size(24, 32)
        Me.chkSelected.TabIndex = 0
        Me.chkSelected.UseVisualStyleBackColor = True
        '
        'lblTableName
        '
        Me.lblTableName.Location = New System.Drawing.Point(20, 3)
        Me.lblTableName.Name = "lblTableName"
        Me.lblTableName.Size = New System.Drawing.Size(314, 23)
        Me.lblTableName.TabIndex = 1
        Me.lblTableName.Text = "Label1"
        Me.lblTableName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlStatus
        '
        Me.pnlStatus.Controls.Add(Me.lnkStatus)
        Me.pnlStatus.Controls.Add(Me.lblStatus)
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlStatus.Location = New System.Drawing.Point(310, 0)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(220, 32)
        Me.pnlStatus.TabIndex = 2
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(3, 8)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(71, 13)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Processing...."
        '
        'lnkStatus
        '
        Me.lnkStatus.AutoSize = True
        Me.lnkStatus.Location = New System.Drawing.Point(3, 8)
        Me.lnkStatus.Name = "lnkStatus"
        Me.lnkStatus.Size = New System.Drawing.Size(59, 13)
        Me.lnkStatus.TabIndex = 1
        Me.lnkStatus.TabStop = True
        Me.lnkStatus.Text = "LinkLabel1"
        '
        'ctlTableRow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlStatus)
        Me.Controls.Add(Me.lblTableName)
        Me.Controls.Add(Me.chkSelected)
        Me.Name = "ctlTableRow"
        Me.Size = New System.Drawing.Size(530, 32)
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlStatus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkSelected As System.Windows.Forms.CheckBox
    Friend WithEvents lblTableName As System.Windows.Forms.Label
    Friend WithEvents pnlStatus As System.Windows.Forms.Panel
    Friend WithEvents lnkStatus As System.Windows.Forms.LinkLabel
    Friend WithEvents lblStatus As System.Windows.Forms.Label

End Class
