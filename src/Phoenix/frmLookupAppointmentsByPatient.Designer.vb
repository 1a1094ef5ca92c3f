<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLookupAppointmentsByPatient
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLookupAppointmentsByPatient))
        Me.tbrBottom = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdOK = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.flxAppts = New System.Windows.Forms.DataGridView()
        Me.colAppointmentDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProvider = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReasonCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrBottom.SuspendLayout()
        CType(Me.flxAppts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrBottom
        '
        Me.tbrBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdOK, Me.ToolStripSeparator1, Me.ToolStripSeparator2})
        Me.tbrBottom.Location = New System.Drawing.Point(0, 330)
        Me.tbrBottom.Name = "tbrBottom"
        Me.tbrBottom.Size = New System.Drawing.Size(335, 25)
        Me.tbrBottom.TabIndex = 0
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'flxAppts
        '
        Me.flxAppts.AllowUserToAddRows = False
        Me.flxAppts.AllowUserToDeleteRows = False
        Me.flxAppts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxAppts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAppointmentDate, Me.colTime, Me.colProvider, Me.colReasonCode})
        Me.flxAppts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxAppts.Location = New System.Drawing.Point(0, 0)
        Me.flxAppts.Name = "flxAppts"
        Me.flxAppts.ReadOnly = True
        Me.flxAppts.RowHeadersWidth = 20
        Me.flxAppts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxAppts.Size = New System.Drawing.Size(335, 330)
        Me.flxAppts.TabIndex = 1
        '
        'colAppointmentDate
        '
        Me.colAppointmentDate.HeaderText = "Date"
        Me.colAppointmentDate.Name = "colAppointmentDate"
        Me.colAppointmentDate.ReadOnly = True
        Me.colAppointmentDate.Width = 80
        '
        'colTime
        '
        Me.colTime.HeaderText = "Time"
        Me.colTime.Name = "colTime"
        Me.colTime.ReadOnly = True
        Me.colTime.Width = 50
        '
        'colProvider
        '
        Me.colProvider.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colProvider.HeaderText = "Provider"
        Me.colProvider.Name = "colProvider"
        Me.colProvider.ReadOnly = True
        '
        'colReasonCode
        '
        Me.colReasonCode.HeaderText = "Reason Code"
        Me.colReasonCode.Name = "colReasonCode"
        Me.colReasonCode.ReadOnly = True
        '
        'frmLookupAppointmentsByPatient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(335, 355)
        Me.ControlBox = False
        Me.Controls.Add(Me.flxAppts)
        Me.Controls.Add(Me.tbrBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmLookupAppointmentsByPatient"
        Me.Text = "Showing Appointments For "
        Me.tbrBottom.ResumeLayout(False)
        Me.tbrBottom.PerformLayout()
        CType(Me.flxAppts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrBottom As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents flxAppts As System.Windows.Forms.DataGridView
    Friend WithEvents colAppointmentDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProvider As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReasonCode As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
