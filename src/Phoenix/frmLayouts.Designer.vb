<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLayouts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLayouts))
        Me.flxLayouts = New System.Windows.Forms.DataGridView()
        Me.colUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCreatedBy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEditedBy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCreatedOn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEditedOn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUsersAssigned = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEdited = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colXML = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tbrLayouts = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdLoadLayout = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdDeleteLayout = New System.Windows.Forms.ToolStripButton()
        Me.cmdExportLayout = New System.Windows.Forms.ToolStripButton()
        Me.cmdImport = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboUsers = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.tbrTop = New System.Windows.Forms.ToolStrip()
        Me.txtLayoutName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dlgOpen = New DevExpress.XtraEditors.XtraOpenFileDialog(Me.components)
        Me.dlgSave = New DevExpress.XtraEditors.XtraSaveFileDialog(Me.components)
        CType(Me.flxLayouts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrLayouts.SuspendLayout()
        CType(Me.cboUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrTop.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'flxLayouts
        '
        Me.flxLayouts.AllowUserToAddRows = False
        Me.flxLayouts.AllowUserToDeleteRows = False
        Me.flxLayouts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxLayouts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUID, Me.colName, Me.colCreatedBy, Me.colEditedBy, Me.colCreatedOn, Me.colEditedOn, Me.colUsersAssigned, Me.colEdited, Me.colXML})
        Me.flxLayouts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxLayouts.Location = New System.Drawing.Point(3, 16)
        Me.flxLayouts.MultiSelect = False
        Me.flxLayouts.Name = "flxLayouts"
        Me.flxLayouts.ReadOnly = True
        Me.flxLayouts.RowHeadersVisible = False
        Me.flxLayouts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxLayouts.Size = New System.Drawing.Size(651, 178)
        Me.flxLayouts.TabIndex = 0
        '
        'colUID
        '
        Me.colUID.HeaderText = "UID"
        Me.colUID.Name = "colUID"
        Me.colUID.ReadOnly = True
        Me.colUID.Visible = False
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colName.HeaderText = "Layout Name"
        Me.colName.MaxInputLength = 150
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colCreatedBy
        '
        Me.colCreatedBy.HeaderText = "Created By"
        Me.colCreatedBy.Name = "colCreatedBy"
        Me.colCreatedBy.ReadOnly = True
        '
        'colEditedBy
        '
        Me.colEditedBy.HeaderText = "Edited By"
        Me.colEditedBy.Name = "colEditedBy"
        Me.colEditedBy.ReadOnly = True
        '
        'colCreatedOn
        '
        Me.colCreatedOn.HeaderText = "Created Date"
        Me.colCreatedOn.Name = "colCreatedOn"
        Me.colCreatedOn.ReadOnly = True
        '
        'colEditedOn
        '
        Me.colEditedOn.HeaderText = "Edited Date"
        Me.colEditedOn.Name = "colEditedOn"
        Me.colEditedOn.ReadOnly = True
        '
        'colUsersAssigned
        '
        Me.colUsersAssigned.HeaderText = "Users Assigned"
        Me.colUsersAssigned.Name = "colUsersAssigned"
        Me.colUsersAssigned.ReadOnly = True
        Me.colUsersAssigned.Visible = False
        '
        'colEdited
        '
        Me.colEdited.HeaderText = "Edited"
        Me.colEdited.Name = "colEdited"
        Me.colEdited.ReadOnly = True
        Me.colEdited.Visible = False
        '
        'colXML
        '
        Me.colXML.HeaderText = "XML"
        Me.colXML.Name = "colXML"
        Me.colXML.ReadOnly = True
        Me.colXML.Visible = False
        '
        'tbrLayouts
        '
        Me.tbrLayouts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbrLayouts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdSave, Me.ToolStripSeparator1, Me.cmdLoadLayout, Me.ToolStripSeparator5})
        Me.tbrLayouts.Location = New System.Drawing.Point(0, 307)
        Me.tbrLayouts.Name = "tbrLayouts"
        Me.tbrLayouts.Size = New System.Drawing.Size(676, 25)
        Me.tbrLayouts.TabIndex = 1
        Me.tbrLayouts.Text = "ToolStrip1"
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
        'cmdSave
        '
        Me.cmdSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSave.AutoSize = False
        Me.cmdSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(99, 22)
        Me.cmdSave.Text = "&Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdLoadLayout
        '
        Me.cmdLoadLayout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdLoadLayout.AutoSize = False
        Me.cmdLoadLayout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdLoadLayout.Image = CType(resources.GetObject("cmdLoadLayout.Image"), System.Drawing.Image)
        Me.cmdLoadLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLoadLayout.Name = "cmdLoadLayout"
        Me.cmdLoadLayout.Size = New System.Drawing.Size(99, 22)
        Me.cmdLoadLayout.Text = "&Load Layout"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'cmdDeleteLayout
        '
        Me.cmdDeleteLayout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdDeleteLayout.Image = CType(resources.GetObject("cmdDeleteLayout.Image"), System.Drawing.Image)
        Me.cmdDeleteLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteLayout.Name = "cmdDeleteLayout"
        Me.cmdDeleteLayout.Size = New System.Drawing.Size(44, 22)
        Me.cmdDeleteLayout.Text = "Delete"
        '
        'cmdExportLayout
        '
        Me.cmdExportLayout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdExportLayout.Image = CType(resources.GetObject("cmdExportLayout.Image"), System.Drawing.Image)
        Me.cmdExportLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExportLayout.Name = "cmdExportLayout"
        Me.cmdExportLayout.Size = New System.Drawing.Size(45, 22)
        Me.cmdExportLayout.Text = "Export"
        '
        'cmdImport
        '
        Me.cmdImport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(47, 22)
        Me.cmdImport.Text = "Import"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "This is the default layout for the following users: "
        '
        'cboUsers
        '
        Me.cboUsers.Location = New System.Drawing.Point(259, 43)
        Me.cboUsers.Name = "cboUsers"
        Me.cboUsers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboUsers.Size = New System.Drawing.Size(389, 20)
        Me.cboUsers.TabIndex = 4
        '
        'tbrTop
        '
        Me.tbrTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdImport, Me.cmdExportLayout, Me.cmdDeleteLayout})
        Me.tbrTop.Location = New System.Drawing.Point(0, 0)
        Me.tbrTop.Name = "tbrTop"
        Me.tbrTop.Size = New System.Drawing.Size(676, 25)
        Me.tbrTop.TabIndex = 5
        Me.tbrTop.Text = "ToolStrip1"
        '
        'txtLayoutName
        '
        Me.txtLayoutName.Location = New System.Drawing.Point(260, 15)
        Me.txtLayoutName.Name = "txtLayoutName"
        Me.txtLayoutName.Size = New System.Drawing.Size(387, 20)
        Me.txtLayoutName.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(222, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Please provider a freindly name for this layout:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.flxLayouts)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(657, 197)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Existing Layouts for this form"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboUsers)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtLayoutName)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 227)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(654, 71)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Layout Options"
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "*.xml | *.xml | All Files | *.*"
        '
        'dlgSave
        '
        Me.dlgSave.Filter = "*.xml | *.xml | All Files | *.*"
        '
        'frmLayouts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 332)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tbrTop)
        Me.Controls.Add(Me.tbrLayouts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLayouts"
        Me.Text = "Data Entry Layouts"
        CType(Me.flxLayouts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrLayouts.ResumeLayout(False)
        Me.tbrLayouts.PerformLayout()
        CType(Me.cboUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrTop.ResumeLayout(False)
        Me.tbrTop.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flxLayouts As System.Windows.Forms.DataGridView
    Friend WithEvents tbrLayouts As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboUsers As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents cmdDeleteLayout As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLoadLayout As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdExportLayout As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrTop As System.Windows.Forms.ToolStrip
    Friend WithEvents txtLayoutName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents colUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCreatedBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEditedBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCreatedOn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEditedOn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUsersAssigned As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEdited As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dlgOpen As DevExpress.XtraEditors.XtraOpenFileDialog
    Friend WithEvents dlgSave As DevExpress.XtraEditors.XtraSaveFileDialog
    Friend WithEvents colXML As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
