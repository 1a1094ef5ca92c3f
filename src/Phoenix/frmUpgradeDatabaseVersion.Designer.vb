<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpgradeDatabaseVersion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpgradeDatabaseVersion))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblDBVersionNeeded = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDBVersionFound = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdNext = New System.Windows.Forms.ToolStripButton()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblProgStatus = New System.Windows.Forms.Label()
        Me.pnlProgress = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.prgBar = New System.Windows.Forms.ProgressBar()
        Me.lstStatus = New System.Windows.Forms.ListBox()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(413, 29)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Your database appears to be out of date. In order to continue to use this progra" & _
    "m, you must update your database to the latest version. "
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(157, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 15)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Your Version"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(13, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 20)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Program Version:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDBVersionNeeded
        '
        Me.lblDBVersionNeeded.BackColor = System.Drawing.Color.White
        Me.lblDBVersionNeeded.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDBVersionNeeded.Location = New System.Drawing.Point(243, 54)
        Me.lblDBVersionNeeded.Name = "lblDBVersionNeeded"
        Me.lblDBVersionNeeded.Size = New System.Drawing.Size(87, 19)
        Me.lblDBVersionNeeded.TabIndex = 51
        Me.lblDBVersionNeeded.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(241, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 15)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Current Version"
        '
        'lblDBVersionFound
        '
        Me.lblDBVersionFound.BackColor = System.Drawing.Color.AliceBlue
        Me.lblDBVersionFound.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDBVersionFound.Location = New System.Drawing.Point(155, 54)
        Me.lblDBVersionFound.Name = "lblDBVersionFound"
        Me.lblDBVersionFound.Size = New System.Drawing.Size(87, 19)
        Me.lblDBVersionFound.TabIndex = 49
        Me.lblDBVersionFound.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(332, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 15)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Status"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdNext})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 188)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(437, 25)
        Me.ToolStrip1.TabIndex = 53
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = False
        Me.cmdCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 22)
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdNext
        '
        Me.cmdNext.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdNext.AutoSize = False
        Me.cmdNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdNext.Image = CType(resources.GetObject("cmdNext.Image"), System.Drawing.Image)
        Me.cmdNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(100, 22)
        Me.cmdNext.Text = "&Next"
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.lblDBVersionNeeded)
        Me.pnlMain.Controls.Add(Me.lblProgStatus)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.Label12)
        Me.pnlMain.Controls.Add(Me.lblDBVersionFound)
        Me.pnlMain.Controls.Add(Me.Label9)
        Me.pnlMain.Controls.Add(Me.Label10)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Location = New System.Drawing.Point(2, 2)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(437, 185)
        Me.pnlMain.TabIndex = 54
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(413, 15)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Once you have verified everyone else is out of Trx, Click Next to Continue"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(413, 39)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "You need to make sure that nobody is currently using this program on this or any " & _
    "other computer while the update is occurring."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Modern No. 20", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(10, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(413, 22)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Warning!!! "
        '
        'lblProgStatus
        '
        Me.lblProgStatus.BackColor = System.Drawing.Color.White
        Me.lblProgStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProgStatus.Image = Global.Phoenix.My.Resources.Resources.redx
        Me.lblProgStatus.Location = New System.Drawing.Point(331, 54)
        Me.lblProgStatus.Name = "lblProgStatus"
        Me.lblProgStatus.Size = New System.Drawing.Size(58, 19)
        Me.lblProgStatus.TabIndex = 50
        '
        'pnlProgress
        '
        Me.pnlProgress.Controls.Add(Me.Label6)
        Me.pnlProgress.Controls.Add(Me.prgBar)
        Me.pnlProgress.Controls.Add(Me.lstStatus)
        Me.pnlProgress.Location = New System.Drawing.Point(-1333, 2)
        Me.pnlProgress.Name = "pnlProgress"
        Me.pnlProgress.Size = New System.Drawing.Size(437, 185)
        Me.pnlProgress.TabIndex = 56
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(413, 15)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "We are now updating your database. This screen will close once we are done."
        '
        'prgBar
        '
        Me.prgBar.Location = New System.Drawing.Point(36, 140)
        Me.prgBar.Name = "prgBar"
        Me.prgBar.Size = New System.Drawing.Size(370, 21)
        Me.prgBar.TabIndex = 1
        '
        'lstStatus
        '
        Me.lstStatus.FormattingEnabled = True
        Me.lstStatus.Location = New System.Drawing.Point(36, 33)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.Size = New System.Drawing.Size(370, 95)
        Me.lstStatus.TabIndex = 0
        '
        'frmUpgradeDatabaseVersion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 213)
        Me.Controls.Add(Me.pnlProgress)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpgradeDatabaseVersion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upgrade Database Version"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlProgress.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDBVersionNeeded As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDBVersionFound As System.Windows.Forms.Label
    Friend WithEvents lblProgStatus As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlProgress As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents prgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lstStatus As System.Windows.Forms.ListBox
End Class
