<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomFields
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
        Dim GroupBoxButton1 As DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton = New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton()
        Dim GroupBoxButton2 As DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton = New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton()
        Dim GroupBoxButton3 As DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton = New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton()
        Me.tbrPatients = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cboDataEntryForm = New System.Windows.Forms.ToolStripComboBox()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.flxFields = New System.Windows.Forms.DataGridView()
        Me.colUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCaption = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colControlType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colField = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDataType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLength = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtCaption = New DevExpress.XtraEditors.TextEdit()
        Me.cboControlType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboTable = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtComboboxItems = New DevExpress.XtraEditors.MemoEdit()
        Me.cmdDetailsCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdDetailsOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cboFieldType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtFieldLength = New DevExpress.XtraEditors.TextEdit()
        Me.txtFieldName = New DevExpress.XtraEditors.TextEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgFlxFields = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciflxFields = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgFieldDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciCaption = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Table = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciComboBoxItems = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFieldType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFieldLength = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciControlType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFieldName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tbrPatients.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.flxFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaption.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboControlType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComboboxItems.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFieldType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFieldLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFieldName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFlxFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciflxFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgFieldDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Table, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciComboBoxItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFieldType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFieldLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciControlType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFieldName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrPatients
        '
        Me.tbrPatients.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cboDataEntryForm})
        Me.tbrPatients.Location = New System.Drawing.Point(0, 0)
        Me.tbrPatients.Name = "tbrPatients"
        Me.tbrPatients.Size = New System.Drawing.Size(800, 25)
        Me.tbrPatients.TabIndex = 2
        Me.tbrPatients.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripLabel1.Text = "Showing Custom Fields for "
        '
        'cboDataEntryForm
        '
        Me.cboDataEntryForm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDataEntryForm.Items.AddRange(New Object() {"Patient", "Address", "Insurance", "Provider"})
        Me.cboDataEntryForm.Name = "cboDataEntryForm"
        Me.cboDataEntryForm.Size = New System.Drawing.Size(121, 25)
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.flxFields)
        Me.LayoutControl1.Controls.Add(Me.txtCaption)
        Me.LayoutControl1.Controls.Add(Me.cboControlType)
        Me.LayoutControl1.Controls.Add(Me.cboTable)
        Me.LayoutControl1.Controls.Add(Me.txtComboboxItems)
        Me.LayoutControl1.Controls.Add(Me.cmdDetailsCancel)
        Me.LayoutControl1.Controls.Add(Me.cmdDetailsOK)
        Me.LayoutControl1.Controls.Add(Me.cboFieldType)
        Me.LayoutControl1.Controls.Add(Me.txtFieldLength)
        Me.LayoutControl1.Controls.Add(Me.txtFieldName)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 25)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(800, 582)
        Me.LayoutControl1.TabIndex = 3
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'flxFields
        '
        Me.flxFields.AllowUserToAddRows = False
        Me.flxFields.AllowUserToDeleteRows = False
        Me.flxFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxFields.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUID, Me.colName, Me.colCaption, Me.colControlType, Me.colTable, Me.colField, Me.colDataType, Me.colLength})
        Me.flxFields.Location = New System.Drawing.Point(24, 46)
        Me.flxFields.MultiSelect = False
        Me.flxFields.Name = "flxFields"
        Me.flxFields.ReadOnly = True
        Me.flxFields.RowHeadersVisible = False
        Me.flxFields.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxFields.Size = New System.Drawing.Size(752, 296)
        Me.flxFields.TabIndex = 13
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
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        Me.colName.Visible = False
        '
        'colCaption
        '
        Me.colCaption.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colCaption.HeaderText = "Caption"
        Me.colCaption.Name = "colCaption"
        Me.colCaption.ReadOnly = True
        '
        'colControlType
        '
        Me.colControlType.HeaderText = "Control Type"
        Me.colControlType.Name = "colControlType"
        Me.colControlType.ReadOnly = True
        '
        'colTable
        '
        Me.colTable.HeaderText = "Table"
        Me.colTable.Name = "colTable"
        Me.colTable.ReadOnly = True
        '
        'colField
        '
        Me.colField.HeaderText = "Field"
        Me.colField.Name = "colField"
        Me.colField.ReadOnly = True
        '
        'colDataType
        '
        Me.colDataType.HeaderText = "Data Type"
        Me.colDataType.Name = "colDataType"
        Me.colDataType.ReadOnly = True
        '
        'colLength
        '
        Me.colLength.HeaderText = "Length"
        Me.colLength.Name = "colLength"
        Me.colLength.ReadOnly = True
        '
        'txtCaption
        '
        Me.txtCaption.Location = New System.Drawing.Point(178, 390)
        Me.txtCaption.Name = "txtCaption"
        Me.txtCaption.Size = New System.Drawing.Size(195, 20)
        Me.txtCaption.StyleController = Me.LayoutControl1
        Me.txtCaption.TabIndex = 5
        '
        'cboControlType
        '
        Me.cboControlType.EditValue = "Text Entry"
        Me.cboControlType.Location = New System.Drawing.Point(531, 390)
        Me.cboControlType.Name = "cboControlType"
        Me.cboControlType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboControlType.Properties.Items.AddRange(New Object() {"Text Entry", "Dropdown Combobox"})
        Me.cboControlType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboControlType.Size = New System.Drawing.Size(245, 20)
        Me.cboControlType.StyleController = Me.LayoutControl1
        Me.cboControlType.TabIndex = 6
        '
        'cboTable
        '
        Me.cboTable.EditValue = "Patient"
        Me.cboTable.Location = New System.Drawing.Point(178, 414)
        Me.cboTable.Name = "cboTable"
        Me.cboTable.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTable.Properties.Items.AddRange(New Object() {"Patient", "Patient_Case"})
        Me.cboTable.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTable.Size = New System.Drawing.Size(195, 20)
        Me.cboTable.StyleController = Me.LayoutControl1
        Me.cboTable.TabIndex = 8
        '
        'txtComboboxItems
        '
        Me.txtComboboxItems.Location = New System.Drawing.Point(178, 462)
        Me.txtComboboxItems.Name = "txtComboboxItems"
        Me.txtComboboxItems.Size = New System.Drawing.Size(598, 70)
        Me.txtComboboxItems.StyleController = Me.LayoutControl1
        Me.txtComboboxItems.TabIndex = 12
        '
        'cmdDetailsCancel
        '
        Me.cmdDetailsCancel.Location = New System.Drawing.Point(24, 536)
        Me.cmdDetailsCancel.Name = "cmdDetailsCancel"
        Me.cmdDetailsCancel.Size = New System.Drawing.Size(348, 22)
        Me.cmdDetailsCancel.StyleController = Me.LayoutControl1
        Me.cmdDetailsCancel.TabIndex = 14
        Me.cmdDetailsCancel.Text = "&Cancel"
        '
        'cmdDetailsOK
        '
        Me.cmdDetailsOK.Location = New System.Drawing.Point(376, 536)
        Me.cmdDetailsOK.Name = "cmdDetailsOK"
        Me.cmdDetailsOK.Size = New System.Drawing.Size(400, 22)
        Me.cmdDetailsOK.StyleController = Me.LayoutControl1
        Me.cmdDetailsOK.TabIndex = 15
        Me.cmdDetailsOK.Text = "&OK"
        '
        'cboFieldType
        '
        Me.cboFieldType.EditValue = "Text"
        Me.cboFieldType.Location = New System.Drawing.Point(178, 438)
        Me.cboFieldType.Name = "cboFieldType"
        Me.cboFieldType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFieldType.Properties.Items.AddRange(New Object() {"Text", "Tiny Integer", "Small Integer", "Large Integer", "Decimal/Money (2 decimal places)"})
        Me.cboFieldType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboFieldType.Size = New System.Drawing.Size(354, 20)
        Me.cboFieldType.StyleController = Me.LayoutControl1
        Me.cboFieldType.TabIndex = 16
        '
        'txtFieldLength
        '
        Me.txtFieldLength.Location = New System.Drawing.Point(690, 438)
        Me.txtFieldLength.Name = "txtFieldLength"
        Me.txtFieldLength.Size = New System.Drawing.Size(86, 20)
        Me.txtFieldLength.StyleController = Me.LayoutControl1
        Me.txtFieldLength.TabIndex = 17
        '
        'txtFieldName
        '
        Me.txtFieldName.Location = New System.Drawing.Point(531, 414)
        Me.txtFieldName.Name = "txtFieldName"
        Me.txtFieldName.Size = New System.Drawing.Size(245, 20)
        Me.txtFieldName.StyleController = Me.LayoutControl1
        Me.txtFieldName.TabIndex = 18
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgFlxFields, Me.lcgFieldDetails})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(800, 582)
        Me.Root.TextVisible = False
        '
        'lcgFlxFields
        '
        GroupBoxButton1.Properties.Caption = "Add"
        GroupBoxButton2.Properties.Caption = "Edit"
        GroupBoxButton3.Properties.Caption = "Delete"
        Me.lcgFlxFields.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {GroupBoxButton1, GroupBoxButton2, GroupBoxButton3})
        Me.lcgFlxFields.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgFlxFields.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciflxFields})
        Me.lcgFlxFields.Location = New System.Drawing.Point(0, 0)
        Me.lcgFlxFields.Name = "lcgFlxFields"
        Me.lcgFlxFields.Size = New System.Drawing.Size(780, 346)
        Me.lcgFlxFields.Text = "Custom Fields"
        '
        'lciflxFields
        '
        Me.lciflxFields.Control = Me.flxFields
        Me.lciflxFields.Location = New System.Drawing.Point(0, 0)
        Me.lciflxFields.MinSize = New System.Drawing.Size(258, 300)
        Me.lciflxFields.Name = "lciflxFields"
        Me.lciflxFields.Size = New System.Drawing.Size(756, 300)
        Me.lciflxFields.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciflxFields.TextSize = New System.Drawing.Size(0, 0)
        Me.lciflxFields.TextVisible = False
        '
        'lcgFieldDetails
        '
        Me.lcgFieldDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCaption, Me.Table, Me.lciComboBoxItems, Me.LayoutControlItem2, Me.LayoutControlItem1, Me.lciFieldType, Me.lciFieldLength, Me.lciControlType, Me.lciFieldName})
        Me.lcgFieldDetails.Location = New System.Drawing.Point(0, 346)
        Me.lcgFieldDetails.Name = "lcgFieldDetails"
        Me.lcgFieldDetails.Size = New System.Drawing.Size(780, 216)
        Me.lcgFieldDetails.Text = "Field Details"
        Me.lcgFieldDetails.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'lciCaption
        '
        Me.lciCaption.Control = Me.txtCaption
        Me.lciCaption.Location = New System.Drawing.Point(0, 0)
        Me.lciCaption.Name = "lciCaption"
        Me.lciCaption.Size = New System.Drawing.Size(353, 24)
        Me.lciCaption.Text = "Caption"
        Me.lciCaption.TextSize = New System.Drawing.Size(150, 13)
        '
        'Table
        '
        Me.Table.Control = Me.cboTable
        Me.Table.Location = New System.Drawing.Point(0, 24)
        Me.Table.Name = "Table"
        Me.Table.Size = New System.Drawing.Size(353, 24)
        Me.Table.TextSize = New System.Drawing.Size(150, 13)
        '
        'lciComboBoxItems
        '
        Me.lciComboBoxItems.Control = Me.txtComboboxItems
        Me.lciComboBoxItems.Location = New System.Drawing.Point(0, 72)
        Me.lciComboBoxItems.Name = "lciComboBoxItems"
        Me.lciComboBoxItems.Size = New System.Drawing.Size(756, 74)
        Me.lciComboBoxItems.Text = "ComboBox Items (One per line)"
        Me.lciComboBoxItems.TextSize = New System.Drawing.Size(150, 13)
        Me.lciComboBoxItems.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cmdDetailsOK
        Me.LayoutControlItem2.Location = New System.Drawing.Point(352, 146)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(404, 26)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cmdDetailsCancel
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 146)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(352, 26)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lciFieldType
        '
        Me.lciFieldType.Control = Me.cboFieldType
        Me.lciFieldType.Location = New System.Drawing.Point(0, 48)
        Me.lciFieldType.Name = "lciFieldType"
        Me.lciFieldType.Size = New System.Drawing.Size(512, 24)
        Me.lciFieldType.Text = "Field Type"
        Me.lciFieldType.TextSize = New System.Drawing.Size(150, 13)
        '
        'lciFieldLength
        '
        Me.lciFieldLength.Control = Me.txtFieldLength
        Me.lciFieldLength.Location = New System.Drawing.Point(512, 48)
        Me.lciFieldLength.Name = "lciFieldLength"
        Me.lciFieldLength.Size = New System.Drawing.Size(244, 24)
        Me.lciFieldLength.Text = "Maximum Length"
        Me.lciFieldLength.TextSize = New System.Drawing.Size(150, 13)
        '
        'lciControlType
        '
        Me.lciControlType.Control = Me.cboControlType
        Me.lciControlType.Location = New System.Drawing.Point(353, 0)
        Me.lciControlType.Name = "lciControlType"
        Me.lciControlType.Size = New System.Drawing.Size(403, 24)
        Me.lciControlType.Text = "Control Type"
        Me.lciControlType.TextSize = New System.Drawing.Size(150, 13)
        '
        'lciFieldName
        '
        Me.lciFieldName.Control = Me.txtFieldName
        Me.lciFieldName.Location = New System.Drawing.Point(353, 24)
        Me.lciFieldName.Name = "lciFieldName"
        Me.lciFieldName.Size = New System.Drawing.Size(403, 24)
        Me.lciFieldName.Text = "Field Name"
        Me.lciFieldName.TextSize = New System.Drawing.Size(150, 13)
        '
        'frmCustomFields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 607)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.tbrPatients)
        Me.Name = "frmCustomFields"
        Me.Text = "Custom Fields"
        Me.tbrPatients.ResumeLayout(False)
        Me.tbrPatients.PerformLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.flxFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaption.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboControlType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComboboxItems.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFieldType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFieldLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFieldName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFlxFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciflxFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgFieldDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Table, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciComboBoxItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFieldType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFieldLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciControlType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFieldName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrPatients As System.Windows.Forms.ToolStrip
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtCaption As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboControlType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboTable As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciCaption As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciControlType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Table As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtComboboxItems As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lciComboBoxItems As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents flxFields As System.Windows.Forms.DataGridView
    Friend WithEvents lciflxFields As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboDataEntryForm As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmdDetailsCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdDetailsOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lcgFlxFields As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgFieldDetails As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCaption As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colControlType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colField As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDataType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLength As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboFieldType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciFieldType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtFieldLength As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFieldName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciFieldLength As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFieldName As DevExpress.XtraLayout.LayoutControlItem
End Class
