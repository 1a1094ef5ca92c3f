<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomizeResources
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomizeResources))
        Me.flxResources = New System.Windows.Forms.DataGridView()
        Me.tbrBottom = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdOK = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cboChooseLayout = New System.Windows.Forms.ComboBox()
        Me.lblChoose = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLayoutName = New System.Windows.Forms.Label()
        Me.txtLayoutName = New System.Windows.Forms.TextBox()
        Me.colIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDisplayIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colShow = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colResourceUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResourceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInactive = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMoveUp = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colMoveDown = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.flxResources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'flxResources
        '
        Me.flxResources.AllowUserToAddRows = False
        Me.flxResources.AllowUserToDeleteRows = False
        Me.flxResources.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxResources.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIndex, Me.colDisplayIndex, Me.colShow, Me.colResourceUID, Me.colResourceName, Me.colInactive, Me.colMoveUp, Me.colMoveDown})
        Me.flxResources.GridColor = System.Drawing.Color.White
        Me.flxResources.Location = New System.Drawing.Point(13, 86)
        Me.flxResources.Name = "flxResources"
        Me.flxResources.RowHeadersVisible = False
        Me.flxResources.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.flxResources.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxResources.Size = New System.Drawing.Size(474, 300)
        Me.flxResources.TabIndex = 7
        '
        'tbrBottom
        '
        Me.tbrBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdOK, Me.ToolStripSeparator1, Me.ToolStripSeparator2, Me.cmdDelete, Me.ToolStripSeparator3})
        Me.tbrBottom.Location = New System.Drawing.Point(0, 454)
        Me.tbrBottom.Name = "tbrBottom"
        Me.tbrBottom.Size = New System.Drawing.Size(499, 25)
        Me.tbrBottom.TabIndex = 8
        Me.tbrBottom.Text = "ToolStrip1"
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
        'cmdDelete
        '
        Me.cmdDelete.AutoSize = False
        Me.cmdDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(99, 22)
        Me.cmdDelete.Text = "&Delete"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cboChooseLayout
        '
        Me.cboChooseLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChooseLayout.FormattingEnabled = True
        Me.cboChooseLayout.Location = New System.Drawing.Point(12, 35)
        Me.cboChooseLayout.Name = "cboChooseLayout"
        Me.cboChooseLayout.Size = New System.Drawing.Size(475, 21)
        Me.cboChooseLayout.TabIndex = 9
        '
        'lblChoose
        '
        Me.lblChoose.AutoSize = True
        Me.lblChoose.Location = New System.Drawing.Point(13, 13)
        Me.lblChoose.Name = "lblChoose"
        Me.lblChoose.Size = New System.Drawing.Size(133, 13)
        Me.lblChoose.TabIndex = 10
        Me.lblChoose.Text = "Choose a Layout to Modify"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Specify the resource order and visibility"
        '
        'lblLayoutName
        '
        Me.lblLayoutName.AutoSize = True
        Me.lblLayoutName.Location = New System.Drawing.Point(13, 398)
        Me.lblLayoutName.Name = "lblLayoutName"
        Me.lblLayoutName.Size = New System.Drawing.Size(121, 13)
        Me.lblLayoutName.TabIndex = 12
        Me.lblLayoutName.Text = "Give your layout a name"
        '
        'txtLayoutName
        '
        Me.txtLayoutName.Location = New System.Drawing.Point(16, 415)
        Me.txtLayoutName.Name = "txtLayoutName"
        Me.txtLayoutName.Size = New System.Drawing.Size(471, 20)
        Me.txtLayoutName.TabIndex = 13
        '
        'colIndex
        '
        Me.colIndex.HeaderText = "Index"
        Me.colIndex.Name = "colIndex"
        Me.colIndex.Visible = False
        '
        'colDisplayIndex
        '
        Me.colDisplayIndex.HeaderText = "Display Index"
        Me.colDisplayIndex.Name = "colDisplayIndex"
        Me.colDisplayIndex.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colDisplayIndex.Visible = False
        '
        'colShow
        '
        Me.colShow.HeaderText = "Show"
        Me.colShow.Name = "colShow"
        Me.colShow.Width = 40
        '
        'colResourceUID
        '
        Me.colResourceUID.HeaderText = "UID"
        Me.colResourceUID.Name = "colResourceUID"
        Me.colResourceUID.Visible = False
        '
        'colResourceName
        '
        Me.colResourceName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colResourceName.HeaderText = "Resource"
        Me.colResourceName.Name = "colResourceName"
        Me.colResourceName.ReadOnly = True
        Me.colResourceName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colResourceName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colInactive
        '
        Me.colInactive.HeaderText = "Inactive"
        Me.colInactive.Name = "colInactive"
        Me.colInactive.ReadOnly = True
        Me.colInactive.Width = 60
        '
        'colMoveUp
        '
        Me.colMoveUp.HeaderText = "Up"
        Me.colMoveUp.Name = "colMoveUp"
        Me.colMoveUp.ReadOnly = True
        Me.colMoveUp.Width = 50
        '
        'colMoveDown
        '
        Me.colMoveDown.HeaderText = "Down"
        Me.colMoveDown.Name = "colMoveDown"
        Me.colMoveDown.ReadOnly = True
        Me.colMoveDown.Width = 50
        '
        'frmCustomizeResources
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(499, 479)
        Me.Controls.Add(Me.txtLayoutName)
        Me.Controls.Add(Me.lblLayoutName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblChoose)
        Me.Controls.Add(Me.cboChooseLayout)
        Me.Controls.Add(Me.tbrBottom)
        Me.Controls.Add(Me.flxResources)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomizeResources"
        Me.Text = "Customize Resource Layout"
        CType(Me.flxResources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrBottom.ResumeLayout(False)
        Me.tbrBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flxResources As System.Windows.Forms.DataGridView
    Friend WithEvents tbrBottom As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cboChooseLayout As System.Windows.Forms.ComboBox
    Friend WithEvents lblChoose As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblLayoutName As System.Windows.Forms.Label
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtLayoutName As System.Windows.Forms.TextBox
    Friend WithEvents colIndex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDisplayIndex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colShow As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colResourceUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResourceName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInactive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMoveUp As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colMoveDown As System.Windows.Forms.DataGridViewButtonColumn
End Class
