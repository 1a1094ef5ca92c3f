<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupHistory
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackupHistory))
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.cboTypesOfBackups = New System.Windows.Forms.ToolStripComboBox
        Me.cboDateOptions = New System.Windows.Forms.ToolStripComboBox
        Me.txtDate1 = New System.Windows.Forms.ToolStripTextBox
        Me.cmdPickDate1 = New System.Windows.Forms.ToolStripButton
        Me.lblProcessedBetween = New System.Windows.Forms.ToolStripLabel
        Me.txtDate2 = New System.Windows.Forms.ToolStripTextBox
        Me.cmdPickDate2 = New System.Windows.Forms.ToolStripButton
        Me.pnlCalendar = New System.Windows.Forms.Panel
        Me.cal = New System.Windows.Forms.MonthCalendar
        Me.flxLogs = New System.Windows.Forms.DataGridView
        Me.colRunID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRunMethod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRunDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRunCPU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colErrors = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colViewLog = New System.Windows.Forms.DataGridViewButtonColumn
        Me.ToolStrip2.SuspendLayout()
        Me.pnlCalendar.SuspendLayout()
        CType(Me.flxLogs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel4, Me.cboTypesOfBackups, Me.cboDateOptions, Me.txtDate1, Me.cmdPickDate1, Me.lblProcessedBetween, Me.txtDate2, Me.cmdPickDate2})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(726, 25)
        Me.ToolStrip2.TabIndex = 10
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(36, 22)
        Me.ToolStripLabel4.Text = "Show"
        '
        'cboTypesOfBackups
        '
        Me.cboTypesOfBackups.AutoSize = False
        Me.cboTypesOfBackups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypesOfBackups.Items.AddRange(New Object() {"All Backups", "Backups with Errors"})
        Me.cboTypesOfBackups.Name = "cboTypesOfBackups"
        Me.cboTypesOfBackups.Size = New System.Drawing.Size(120, 23)
        '
        'cboDateOptions
        '
        Me.cboDateOptions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDateOptions.Items.AddRange(New Object() {"Newer Than", "Processed On", "Processed Between"})
        Me.cboDateOptions.Name = "cboDateOptions"
        Me.cboDateOptions.Size = New System.Drawing.Size(125, 25)
        '
        'txtDate1
        '
        Me.txtDate1.AutoSize = False
        Me.txtDate1.MaxLength = 10
        Me.txtDate1.Name = "txtDate1"
        Me.txtDate1.Size = New System.Drawing.Size(65, 25)
        Me.txtDate1.Text = "12/12/2012"
        '
        'cmdPickDate1
        '
        Me.cmdPickDate1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPickDate1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdPickDate1.Image = My.Resources.Resources.calendar
        Me.cmdPickDate1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPickDate1.Name = "cmdPickDate1"
        Me.cmdPickDate1.Size = New System.Drawing.Size(23, 22)
        Me.cmdPickDate1.ToolTipText = "Select Date"
        '
        'lblProcessedBetween
        '
        Me.lblProcessedBetween.Name = "lblProcessedBetween"
        Me.lblProcessedBetween.Size = New System.Drawing.Size(27, 22)
        Me.lblProcessedBetween.Text = "and"
        '
        'txtDate2
        '
        Me.txtDate2.AutoSize = False
        Me.txtDate2.MaxLength = 10
        Me.txtDate2.Name = "txtDate2"
        Me.txtDate2.Size = New System.Drawing.Size(65, 25)
        '
        'cmdPickDate2
        '
        Me.cmdPickDate2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdPickDate2.Image = My.Resources.Resources.calendar
        Me.cmdPickDate2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPickDate2.Name = "cmdPickDate2"
        Me.cmdPickDate2.Size = New System.Drawing.Size(23, 22)
        Me.cmdPickDate2.ToolTipText = "Select Date To"
        '
        'pnlCalendar
        '
        Me.pnlCalendar.Controls.Add(Me.cal)
        Me.pnlCalendar.Location = New System.Drawing.Point(-1333, 28)
        Me.pnlCalendar.Name = "pnlCalendar"
        Me.pnlCalendar.Size = New System.Drawing.Size(227, 161)
        Me.pnlCalendar.TabIndex = 11
        '
        'cal
        '
        Me.cal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cal.Location = New System.Drawing.Point(0, 0)
        Me.cal.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.cal.MaxSelectionCount = 1
        Me.cal.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.cal.Name = "cal"
        Me.cal.TabIndex = 0
        Me.cal.TabStop = False
        '
        'flxLogs
        '
        Me.flxLogs.AllowUserToAddRows = False
        Me.flxLogs.AllowUserToDeleteRows = False
        Me.flxLogs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxLogs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRunID, Me.colDescription, Me.colType, Me.colRunMethod, Me.colRunDate, Me.colRunCPU, Me.colErrors, Me.colViewLog})
        Me.flxLogs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxLogs.Location = New System.Drawing.Point(0, 25)
        Me.flxLogs.Name = "flxLogs"
        Me.flxLogs.ReadOnly = True
        Me.flxLogs.RowHeadersVisible = False
        Me.flxLogs.Size = New System.Drawing.Size(726, 320)
        Me.flxLogs.TabIndex = 12
        '
        'colRunID
        '
        Me.colRunID.HeaderText = "Run ID"
        Me.colRunID.Name = "colRunID"
        Me.colRunID.ReadOnly = True
        Me.colRunID.Visible = False
        '
        'colDescription
        '
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        '
        'colType
        '
        Me.colType.HeaderText = "Backup Type"
        Me.colType.Name = "colType"
        Me.colType.ReadOnly = True
        '
        'colRunMethod
        '
        Me.colRunMethod.HeaderText = "Run Method"
        Me.colRunMethod.Name = "colRunMethod"
        Me.colRunMethod.ReadOnly = True
        '
        'colRunDate
        '
        Me.colRunDate.HeaderText = "Run Date"
        Me.colRunDate.Name = "colRunDate"
        Me.colRunDate.ReadOnly = True
        '
        'colRunCPU
        '
        Me.colRunCPU.HeaderText = "Computer"
        Me.colRunCPU.Name = "colRunCPU"
        Me.colRunCPU.ReadOnly = True
        '
        'colErrors
        '
        Me.colErrors.HeaderText = "Errors"
        Me.colErrors.Name = "colErrors"
        Me.colErrors.ReadOnly = True
        '
        'colViewLog
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = "View Log"
        Me.colViewLog.DefaultCellStyle = DataGridViewCellStyle1
        Me.colViewLog.HeaderText = "View Log"
        Me.colViewLog.Name = "colViewLog"
        Me.colViewLog.ReadOnly = True
        Me.colViewLog.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colViewLog.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colViewLog.UseColumnTextForButtonValue = True
        '
        'frmBackupHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 345)
        Me.Controls.Add(Me.pnlCalendar)
        Me.Controls.Add(Me.flxLogs)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBackupHistory"
        Me.Text = "Backup History"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.pnlCalendar.ResumeLayout(False)
        CType(Me.flxLogs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboTypesOfBackups As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cboDateOptions As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents txtDate1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdPickDate1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblProcessedBetween As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtDate2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdPickDate2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlCalendar As System.Windows.Forms.Panel
    Friend WithEvents cal As System.Windows.Forms.MonthCalendar
    Friend WithEvents flxLogs As System.Windows.Forms.DataGridView
    Friend WithEvents colRunID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRunMethod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRunDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRunCPU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colErrors As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colViewLog As System.Windows.Forms.DataGridViewButtonColumn
End Class
