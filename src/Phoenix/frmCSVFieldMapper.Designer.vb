<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCSVFieldMapper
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCSVFieldMapper))
        Me.splitMapper = New System.Windows.Forms.SplitContainer()
        Me.txtMaxLength = New System.Windows.Forms.TextBox()
        Me.txtDataType = New System.Windows.Forms.TextBox()
        Me.lblMaximumLength = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboFieldNames = New System.Windows.Forms.ComboBox()
        Me.flxCSVFields = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdOK = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.splitMapper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMapper.Panel1.SuspendLayout()
        Me.splitMapper.Panel2.SuspendLayout()
        Me.splitMapper.SuspendLayout()
        CType(Me.flxCSVFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'splitMapper
        '
        Me.splitMapper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMapper.Location = New System.Drawing.Point(0, 0)
        Me.splitMapper.Name = "splitMapper"
        Me.splitMapper.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitMapper.Panel1
        '
        Me.splitMapper.Panel1.Controls.Add(Me.txtMaxLength)
        Me.splitMapper.Panel1.Controls.Add(Me.txtDataType)
        Me.splitMapper.Panel1.Controls.Add(Me.lblMaximumLength)
        Me.splitMapper.Panel1.Controls.Add(Me.Label2)
        Me.splitMapper.Panel1.Controls.Add(Me.Label1)
        Me.splitMapper.Panel1.Controls.Add(Me.cboFieldNames)
        '
        'splitMapper.Panel2
        '
        Me.splitMapper.Panel2.Controls.Add(Me.flxCSVFields)
        Me.splitMapper.Size = New System.Drawing.Size(800, 425)
        Me.splitMapper.SplitterDistance = 92
        Me.splitMapper.TabIndex = 0
        '
        'txtMaxLength
        '
        Me.txtMaxLength.Enabled = False
        Me.txtMaxLength.Location = New System.Drawing.Point(134, 66)
        Me.txtMaxLength.Name = "txtMaxLength"
        Me.txtMaxLength.Size = New System.Drawing.Size(205, 20)
        Me.txtMaxLength.TabIndex = 5
        '
        'txtDataType
        '
        Me.txtDataType.Enabled = False
        Me.txtDataType.Location = New System.Drawing.Point(134, 39)
        Me.txtDataType.Name = "txtDataType"
        Me.txtDataType.Size = New System.Drawing.Size(205, 20)
        Me.txtDataType.TabIndex = 4
        '
        'lblMaximumLength
        '
        Me.lblMaximumLength.AutoSize = True
        Me.lblMaximumLength.Location = New System.Drawing.Point(12, 68)
        Me.lblMaximumLength.Name = "lblMaximumLength"
        Me.lblMaximumLength.Size = New System.Drawing.Size(87, 13)
        Me.lblMaximumLength.TabIndex = 3
        Me.lblMaximumLength.Text = "Maximum Length"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Data Type"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "This column contains"
        '
        'cboFieldNames
        '
        Me.cboFieldNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFieldNames.FormattingEnabled = True
        Me.cboFieldNames.Location = New System.Drawing.Point(134, 12)
        Me.cboFieldNames.Name = "cboFieldNames"
        Me.cboFieldNames.Size = New System.Drawing.Size(205, 21)
        Me.cboFieldNames.TabIndex = 0
        '
        'flxCSVFields
        '
        Me.flxCSVFields.AllowUserToAddRows = False
        Me.flxCSVFields.AllowUserToDeleteRows = False
        Me.flxCSVFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxCSVFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxCSVFields.Location = New System.Drawing.Point(0, 0)
        Me.flxCSVFields.Name = "flxCSVFields"
        Me.flxCSVFields.ReadOnly = True
        Me.flxCSVFields.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.flxCSVFields.Size = New System.Drawing.Size(800, 329)
        Me.flxCSVFields.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.ToolStripSeparator1, Me.cmdOK, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 425)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(800, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = False
        Me.cmdCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 22)
        Me.cmdCancel.Text = "&Cancel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdOK
        '
        Me.cmdOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdOK.AutoSize = False
        Me.cmdOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(99, 22)
        Me.cmdOK.Text = "&OK"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'frmCSVFieldMapper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.splitMapper)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCSVFieldMapper"
        Me.Text = "CSV Field Mapper"
        Me.splitMapper.Panel1.ResumeLayout(False)
        Me.splitMapper.Panel1.PerformLayout()
        Me.splitMapper.Panel2.ResumeLayout(False)
        CType(Me.splitMapper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMapper.ResumeLayout(False)
        CType(Me.flxCSVFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents splitMapper As System.Windows.Forms.SplitContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboFieldNames As System.Windows.Forms.ComboBox
    Friend WithEvents flxCSVFields As System.Windows.Forms.DataGridView
    Friend WithEvents lblMaximumLength As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMaxLength As System.Windows.Forms.TextBox
    Friend WithEvents txtDataType As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
