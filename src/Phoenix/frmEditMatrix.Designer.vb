<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEditMatrix
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnlMatrix = New System.Windows.Forms.Panel()
        Me.flxMx = New System.Windows.Forms.DataGridView()
        Me.colSegindex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colElement = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSubElement = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colElementID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFormat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLoop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cboFormat = New System.Windows.Forms.ComboBox()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtElementID = New System.Windows.Forms.TextBox()
        Me.lblReq = New System.Windows.Forms.Label()
        Me.udSegindex = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.udElement = New System.Windows.Forms.NumericUpDown()
        Me.cboREQ = New System.Windows.Forms.ComboBox()
        Me.udSubelement = New System.Windows.Forms.NumericUpDown()
        Me.lblType = New System.Windows.Forms.Label()
        Me.udMin = New System.Windows.Forms.NumericUpDown()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtConnectionUID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lclConnectionUID = New System.Windows.Forms.Label()
        Me.udMax = New System.Windows.Forms.NumericUpDown()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLoop = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblUID = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnlMatrix.SuspendLayout()
        CType(Me.flxMx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.udSegindex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udElement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udSubelement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udMax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMatrix
        '
        Me.pnlMatrix.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMatrix.Controls.Add(Me.flxMx)
        Me.pnlMatrix.Location = New System.Drawing.Point(-1333, 2)
        Me.pnlMatrix.Name = "pnlMatrix"
        Me.pnlMatrix.Size = New System.Drawing.Size(388, 280)
        Me.pnlMatrix.TabIndex = 31
        '
        'flxMx
        '
        Me.flxMx.AllowUserToAddRows = False
        Me.flxMx.AllowUserToDeleteRows = False
        Me.flxMx.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxMx.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSegindex, Me.colElement, Me.colSubElement, Me.colElementID, Me.colName, Me.colMin, Me.colMax, Me.colReq, Me.colType, Me.colFormat, Me.colLoop})
        Me.flxMx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxMx.Location = New System.Drawing.Point(0, 0)
        Me.flxMx.Name = "flxMx"
        Me.flxMx.ReadOnly = True
        Me.flxMx.RowHeadersVisible = False
        Me.flxMx.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxMx.Size = New System.Drawing.Size(388, 280)
        Me.flxMx.TabIndex = 0
        '
        'colSegindex
        '
        Me.colSegindex.HeaderText = "Segment"
        Me.colSegindex.Name = "colSegindex"
        Me.colSegindex.ReadOnly = True
        '
        'colElement
        '
        Me.colElement.HeaderText = "Element"
        Me.colElement.Name = "colElement"
        Me.colElement.ReadOnly = True
        '
        'colSubElement
        '
        Me.colSubElement.HeaderText = "Sub Element"
        Me.colSubElement.Name = "colSubElement"
        Me.colSubElement.ReadOnly = True
        '
        'colElementID
        '
        Me.colElementID.HeaderText = "Element ID"
        Me.colElementID.Name = "colElementID"
        Me.colElementID.ReadOnly = True
        '
        'colName
        '
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colMin
        '
        Me.colMin.HeaderText = "Min"
        Me.colMin.Name = "colMin"
        Me.colMin.ReadOnly = True
        '
        'colMax
        '
        Me.colMax.HeaderText = "Max"
        Me.colMax.Name = "colMax"
        Me.colMax.ReadOnly = True
        '
        'colReq
        '
        Me.colReq.HeaderText = "Required"
        Me.colReq.Name = "colReq"
        Me.colReq.ReadOnly = True
        '
        'colType
        '
        Me.colType.HeaderText = "Type"
        Me.colType.Name = "colType"
        Me.colType.ReadOnly = True
        '
        'colFormat
        '
        Me.colFormat.HeaderText = "Format"
        Me.colFormat.Name = "colFormat"
        Me.colFormat.ReadOnly = True
        '
        'colLoop
        '
        Me.colLoop.HeaderText = "Loop"
        Me.colLoop.Name = "colLoop"
        Me.colLoop.ReadOnly = True
        '
        'cboFormat
        '
        Me.cboFormat.FormattingEnabled = True
        Me.cboFormat.Location = New System.Drawing.Point(105, 186)
        Me.cboFormat.Name = "cboFormat"
        Me.cboFormat.Size = New System.Drawing.Size(126, 21)
        Me.cboFormat.TabIndex = 29
        '
        'cmdSelect
        '
        Me.cmdSelect.Location = New System.Drawing.Point(189, 6)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(171, 20)
        Me.cmdSelect.TabIndex = 28
        Me.cmdSelect.Text = "&Select From List"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.cboFormat)
        Me.pnlMain.Controls.Add(Me.cmdSelect)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.txtElementID)
        Me.pnlMain.Controls.Add(Me.lblReq)
        Me.pnlMain.Controls.Add(Me.udSegindex)
        Me.pnlMain.Controls.Add(Me.Label12)
        Me.pnlMain.Controls.Add(Me.udElement)
        Me.pnlMain.Controls.Add(Me.cboREQ)
        Me.pnlMain.Controls.Add(Me.udSubelement)
        Me.pnlMain.Controls.Add(Me.lblType)
        Me.pnlMain.Controls.Add(Me.udMin)
        Me.pnlMain.Controls.Add(Me.cmdCancel)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.cmdOK)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.txtConnectionUID)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.lclConnectionUID)
        Me.pnlMain.Controls.Add(Me.udMax)
        Me.pnlMain.Controls.Add(Me.cboType)
        Me.pnlMain.Controls.Add(Me.Label6)
        Me.pnlMain.Controls.Add(Me.txtLoop)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.lblUID)
        Me.pnlMain.Controls.Add(Me.txtName)
        Me.pnlMain.Controls.Add(Me.Label10)
        Me.pnlMain.Controls.Add(Me.Label7)
        Me.pnlMain.Controls.Add(Me.Label8)
        Me.pnlMain.Controls.Add(Me.Label9)
        Me.pnlMain.Location = New System.Drawing.Point(3, 3)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(380, 258)
        Me.pnlMain.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Element ID"
        '
        'txtElementID
        '
        Me.txtElementID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtElementID.Location = New System.Drawing.Point(104, 6)
        Me.txtElementID.Name = "txtElementID"
        Me.txtElementID.Size = New System.Drawing.Size(79, 20)
        Me.txtElementID.TabIndex = 0
        '
        'lblReq
        '
        Me.lblReq.BackColor = System.Drawing.SystemColors.Info
        Me.lblReq.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReq.Location = New System.Drawing.Point(189, 133)
        Me.lblReq.Name = "lblReq"
        Me.lblReq.Size = New System.Drawing.Size(170, 21)
        Me.lblReq.TabIndex = 26
        '
        'udSegindex
        '
        Me.udSegindex.Location = New System.Drawing.Point(104, 55)
        Me.udSegindex.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.udSegindex.Name = "udSegindex"
        Me.udSegindex.Size = New System.Drawing.Size(79, 20)
        Me.udSegindex.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Required"
        '
        'udElement
        '
        Me.udElement.Location = New System.Drawing.Point(104, 81)
        Me.udElement.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.udElement.Name = "udElement"
        Me.udElement.Size = New System.Drawing.Size(79, 20)
        Me.udElement.TabIndex = 4
        '
        'cboREQ
        '
        Me.cboREQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboREQ.FormattingEnabled = True
        Me.cboREQ.Items.AddRange(New Object() {"R", "O", "N"})
        Me.cboREQ.Location = New System.Drawing.Point(104, 133)
        Me.cboREQ.Name = "cboREQ"
        Me.cboREQ.Size = New System.Drawing.Size(79, 21)
        Me.cboREQ.TabIndex = 8
        '
        'udSubelement
        '
        Me.udSubelement.Location = New System.Drawing.Point(280, 82)
        Me.udSubelement.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.udSubelement.Name = "udSubelement"
        Me.udSubelement.Size = New System.Drawing.Size(79, 20)
        Me.udSubelement.TabIndex = 5
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.SystemColors.Info
        Me.lblType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblType.Location = New System.Drawing.Point(189, 160)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(170, 21)
        Me.lblType.TabIndex = 23
        '
        'udMin
        '
        Me.udMin.Location = New System.Drawing.Point(104, 107)
        Me.udMin.Maximum = New Decimal(New Integer() {106, 0, 0, 0})
        Me.udMin.Name = "udMin"
        Me.udMin.Size = New System.Drawing.Size(79, 20)
        Me.udMin.TabIndex = 6
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(15, 220)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(120, 31)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Segment Index"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(240, 220)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(120, 31)
        Me.cmdOK.TabIndex = 13
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Element"
        '
        'txtConnectionUID
        '
        Me.txtConnectionUID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtConnectionUID.Location = New System.Drawing.Point(280, 56)
        Me.txtConnectionUID.Name = "txtConnectionUID"
        Me.txtConnectionUID.ReadOnly = True
        Me.txtConnectionUID.Size = New System.Drawing.Size(79, 20)
        Me.txtConnectionUID.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(189, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Sub-Element"
        '
        'lclConnectionUID
        '
        Me.lclConnectionUID.AutoSize = True
        Me.lclConnectionUID.Location = New System.Drawing.Point(188, 59)
        Me.lclConnectionUID.Name = "lclConnectionUID"
        Me.lclConnectionUID.Size = New System.Drawing.Size(75, 13)
        Me.lclConnectionUID.TabIndex = 22
        Me.lclConnectionUID.Text = "Connection ID"
        '
        'udMax
        '
        Me.udMax.Location = New System.Drawing.Point(280, 108)
        Me.udMax.Maximum = New Decimal(New Integer() {106, 0, 0, 0})
        Me.udMax.Name = "udMax"
        Me.udMax.Size = New System.Drawing.Size(79, 20)
        Me.udMax.TabIndex = 7
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"C", "D6", "D8", "F", "P"})
        Me.cboType.Location = New System.Drawing.Point(104, 160)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(79, 21)
        Me.cboType.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Minimum Length"
        '
        'txtLoop
        '
        Me.txtLoop.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoop.Location = New System.Drawing.Point(281, 186)
        Me.txtLoop.Name = "txtLoop"
        Me.txtLoop.Size = New System.Drawing.Size(79, 20)
        Me.txtLoop.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(189, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Maximum Length"
        '
        'lblUID
        '
        Me.lblUID.AutoSize = True
        Me.lblUID.Location = New System.Drawing.Point(330, -1)
        Me.lblUID.Name = "lblUID"
        Me.lblUID.Size = New System.Drawing.Size(0, 13)
        Me.lblUID.TabIndex = 19
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(104, 31)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(256, 20)
        Me.txtName.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(237, 189)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Loop"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 189)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Format"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 163)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Type"
        '
        'frmEditMatrix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 270)
        Me.Controls.Add(Me.pnlMatrix)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEditMatrix"
        Me.Text = "Edit Matrix"
        Me.pnlMatrix.ResumeLayout(False)
        CType(Me.flxMx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.udSegindex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udElement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udSubelement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udMax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlMatrix As System.Windows.Forms.Panel
    Friend WithEvents flxMx As System.Windows.Forms.DataGridView
    Friend WithEvents colSegindex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colElement As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSubElement As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colElementID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFormat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLoop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboFormat As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtElementID As System.Windows.Forms.TextBox
    Friend WithEvents lblReq As System.Windows.Forms.Label
    Friend WithEvents udSegindex As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents udElement As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboREQ As System.Windows.Forms.ComboBox
    Friend WithEvents udSubelement As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents udMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtConnectionUID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lclConnectionUID As System.Windows.Forms.Label
    Friend WithEvents udMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLoop As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblUID As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
