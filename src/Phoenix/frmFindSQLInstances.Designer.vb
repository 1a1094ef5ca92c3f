<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFindSQLInstances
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
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lstInstancesFound = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tmrLookForInstances = New System.Windows.Forms.Timer(Me.components)
        Me.pnlChoose = New System.Windows.Forms.Panel()
        Me.pnlSearching = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picSearching = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlChoose.SuspendLayout()
        Me.pnlSearching.SuspendLayout()
        CType(Me.picSearching, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdOK.Location = New System.Drawing.Point(194, 268)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(90, 32)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "&OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(9, 268)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 32)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "&Cancel"
        '
        'lstInstancesFound
        '
        Me.lstInstancesFound.FormattingEnabled = True
        Me.lstInstancesFound.Location = New System.Drawing.Point(4, 23)
        Me.lstInstancesFound.Name = "lstInstancesFound"
        Me.lstInstancesFound.Size = New System.Drawing.Size(273, 225)
        Me.lstInstancesFound.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(188, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select an Instance from the List Below"
        '
        'tmrLookForInstances
        '
        Me.tmrLookForInstances.Interval = 5
        '
        'pnlChoose
        '
        Me.pnlChoose.Controls.Add(Me.lstInstancesFound)
        Me.pnlChoose.Controls.Add(Me.Label1)
        Me.pnlChoose.Location = New System.Drawing.Point(6, 6)
        Me.pnlChoose.Name = "pnlChoose"
        Me.pnlChoose.Size = New System.Drawing.Size(283, 256)
        Me.pnlChoose.TabIndex = 3
        '
        'pnlSearching
        '
        Me.pnlSearching.Controls.Add(Me.Label3)
        Me.pnlSearching.Controls.Add(Me.picSearching)
        Me.pnlSearching.Controls.Add(Me.Label2)
        Me.pnlSearching.Location = New System.Drawing.Point(-1333, 6)
        Me.pnlSearching.Name = "pnlSearching"
        Me.pnlSearching.Size = New System.Drawing.Size(283, 256)
        Me.pnlSearching.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(89, 235)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "One Moment Please..."
        '
        'picSearching
        '
        Me.picSearching.Image = My.Resources.Resources.searching
        Me.picSearching.Location = New System.Drawing.Point(25, 38)
        Me.picSearching.Name = "picSearching"
        Me.picSearching.Size = New System.Drawing.Size(241, 183)
        Me.picSearching.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSearching.TabIndex = 3
        Me.picSearching.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(73, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Searching for SQL Instances"
        '
        'frmFindSQLInstances
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(293, 315)
        Me.Controls.Add(Me.pnlSearching)
        Me.Controls.Add(Me.pnlChoose)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFindSQLInstances"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Searching the network for SQL Instances"
        Me.pnlChoose.ResumeLayout(False)
        Me.pnlChoose.PerformLayout()
        Me.pnlSearching.ResumeLayout(False)
        Me.pnlSearching.PerformLayout()
        CType(Me.picSearching, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lstInstancesFound As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tmrLookForInstances As System.Windows.Forms.Timer
    Friend WithEvents pnlChoose As System.Windows.Forms.Panel
    Friend WithEvents pnlSearching As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picSearching As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
