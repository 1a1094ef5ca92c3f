<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmNumPick
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lstOther As System.Windows.Forms.ListBox
    Public WithEvents _picTabs_2 As System.Windows.Forms.Panel
    Public WithEvents lstUnits As System.Windows.Forms.ListBox
    Public WithEvents _picTabs_1 As System.Windows.Forms.Panel
    Public WithEvents cmdBack As System.Windows.Forms.Button
    Public WithEvents cmdSpace As System.Windows.Forms.Button
    Public WithEvents cmdClear As System.Windows.Forms.Button
    Public WithEvents cmdMinus5 As System.Windows.Forms.Button
    Public WithEvents cmdMinus1 As System.Windows.Forms.Button
    Public WithEvents cmdPlus1 As System.Windows.Forms.Button
    Public WithEvents cmdPlus5 As System.Windows.Forms.Button
    Public WithEvents cmdPercent As System.Windows.Forms.Button
    Public WithEvents cmdPlus As System.Windows.Forms.Button
    Public WithEvents cmdDash As System.Windows.Forms.Button
    Public WithEvents cmdDot As System.Windows.Forms.Button
    Public WithEvents cmdSlash As System.Windows.Forms.Button
    Public WithEvents cmdHash As System.Windows.Forms.Button
    Public WithEvents cmd0 As System.Windows.Forms.Button
    Public WithEvents cmd9 As System.Windows.Forms.Button
    Public WithEvents cmd8 As System.Windows.Forms.Button
    Public WithEvents cmd7 As System.Windows.Forms.Button
    Public WithEvents cmd6 As System.Windows.Forms.Button
    Public WithEvents cmd5 As System.Windows.Forms.Button
    Public WithEvents cmd4 As System.Windows.Forms.Button
    Public WithEvents cmd3 As System.Windows.Forms.Button
    Public WithEvents cmd2 As System.Windows.Forms.Button
    Public WithEvents cmd1 As System.Windows.Forms.Button
    Public WithEvents _picTabs_0 As System.Windows.Forms.Panel
    Public WithEvents txtInsert As System.Windows.Forms.TextBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdMinus5 = New System.Windows.Forms.Button
        Me.cmdMinus1 = New System.Windows.Forms.Button
        Me.cmdPlus1 = New System.Windows.Forms.Button
        Me.cmdPlus5 = New System.Windows.Forms.Button
        Me._picTabs_2 = New System.Windows.Forms.Panel
        Me.lstOther = New System.Windows.Forms.ListBox
        Me._picTabs_1 = New System.Windows.Forms.Panel
        Me.lstUnits = New System.Windows.Forms.ListBox
        Me.cmdBack = New System.Windows.Forms.Button
        Me.cmdSpace = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me._picTabs_0 = New System.Windows.Forms.Panel
        Me.cmdPercent = New System.Windows.Forms.Button
        Me.cmdPlus = New System.Windows.Forms.Button
        Me.cmdDash = New System.Windows.Forms.Button
        Me.cmdDot = New System.Windows.Forms.Button
        Me.cmdSlash = New System.Windows.Forms.Button
        Me.cmdHash = New System.Windows.Forms.Button
        Me.cmd0 = New System.Windows.Forms.Button
        Me.cmd9 = New System.Windows.Forms.Button
        Me.cmd8 = New System.Windows.Forms.Button
        Me.cmd7 = New System.Windows.Forms.Button
        Me.cmd6 = New System.Windows.Forms.Button
        Me.cmd5 = New System.Windows.Forms.Button
        Me.cmd4 = New System.Windows.Forms.Button
        Me.cmd3 = New System.Windows.Forms.Button
        Me.cmd2 = New System.Windows.Forms.Button
        Me.cmd1 = New System.Windows.Forms.Button
        Me.txtInsert = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.tabNumpick = New System.Windows.Forms.TabControl
        Me.tabNumbers = New System.Windows.Forms.TabPage
        Me.tabUnits = New System.Windows.Forms.TabPage
        Me.tabOther = New System.Windows.Forms.TabPage
        Me._picTabs_2.SuspendLayout()
        Me._picTabs_1.SuspendLayout()
        Me._picTabs_0.SuspendLayout()
        Me.tabNumpick.SuspendLayout()
        Me.tabNumbers.SuspendLayout()
        Me.tabUnits.SuspendLayout()
        Me.tabOther.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdMinus5
        '
        Me.cmdMinus5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMinus5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMinus5.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMinus5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMinus5.Location = New System.Drawing.Point(169, 120)
        Me.cmdMinus5.Name = "cmdMinus5"
        Me.cmdMinus5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMinus5.Size = New System.Drawing.Size(45, 41)
        Me.cmdMinus5.TabIndex = 29
        Me.cmdMinus5.Text = "- 5"
        Me.ToolTip1.SetToolTip(Me.cmdMinus5, "Decreases the Numeric Portion of the Item Above by 5")
        Me.cmdMinus5.UseVisualStyleBackColor = False
        '
        'cmdMinus1
        '
        Me.cmdMinus1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMinus1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMinus1.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMinus1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMinus1.Location = New System.Drawing.Point(169, 80)
        Me.cmdMinus1.Name = "cmdMinus1"
        Me.cmdMinus1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMinus1.Size = New System.Drawing.Size(45, 41)
        Me.cmdMinus1.TabIndex = 28
        Me.cmdMinus1.Text = "- 1"
        Me.ToolTip1.SetToolTip(Me.cmdMinus1, "Decreases the Numeric Portion of the Item Above by 1")
        Me.cmdMinus1.UseVisualStyleBackColor = False
        '
        'cmdPlus1
        '
        Me.cmdPlus1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlus1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlus1.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlus1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlus1.Location = New System.Drawing.Point(169, 40)
        Me.cmdPlus1.Name = "cmdPlus1"
        Me.cmdPlus1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlus1.Size = New System.Drawing.Size(45, 41)
        Me.cmdPlus1.TabIndex = 27
        Me.cmdPlus1.Text = "+ 1"
        Me.ToolTip1.SetToolTip(Me.cmdPlus1, "Increases the Numeric Portion of the Item Above by 1")
        Me.cmdPlus1.UseVisualStyleBackColor = False
        '
        'cmdPlus5
        '
        Me.cmdPlus5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlus5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlus5.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlus5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlus5.Location = New System.Drawing.Point(169, 0)
        Me.cmdPlus5.Name = "cmdPlus5"
        Me.cmdPlus5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlus5.Size = New System.Drawing.Size(45, 41)
        Me.cmdPlus5.TabIndex = 26
        Me.cmdPlus5.Text = "+ 5"
        Me.ToolTip1.SetToolTip(Me.cmdPlus5, "Increases the Numeric Portion of the Item Above by 5")
        Me.cmdPlus5.UseVisualStyleBackColor = False
        '
        '_picTabs_2
        '
        Me._picTabs_2.BackColor = System.Drawing.SystemColors.Control
        Me._picTabs_2.Controls.Add(Me.lstOther)
        Me._picTabs_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._picTabs_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._picTabs_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._picTabs_2.Location = New System.Drawing.Point(0, 3)
        Me._picTabs_2.Name = "_picTabs_2"
        Me._picTabs_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._picTabs_2.Size = New System.Drawing.Size(217, 161)
        Me._picTabs_2.TabIndex = 30
        Me._picTabs_2.TabStop = True
        '
        'lstOther
        '
        Me.lstOther.BackColor = System.Drawing.SystemColors.Window
        Me.lstOther.ColumnWidth = 105
        Me.lstOther.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstOther.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOther.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstOther.ItemHeight = 14
        Me.lstOther.Items.AddRange(New Object() {"Annually", "Daily", "Degrees", "Grams", "Monthly", "Ounces", "Pounds", "Resistance", "ROM", "Tolerance", "Weekly"})
        Me.lstOther.Location = New System.Drawing.Point(8, 8)
        Me.lstOther.MultiColumn = True
        Me.lstOther.Name = "lstOther"
        Me.lstOther.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstOther.Size = New System.Drawing.Size(209, 144)
        Me.lstOther.TabIndex = 31
        '
        '_picTabs_1
        '
        Me._picTabs_1.BackColor = System.Drawing.SystemColors.Control
        Me._picTabs_1.Controls.Add(Me.lstUnits)
        Me._picTabs_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._picTabs_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._picTabs_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._picTabs_1.Location = New System.Drawing.Point(0, 1)
        Me._picTabs_1.Name = "_picTabs_1"
        Me._picTabs_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._picTabs_1.Size = New System.Drawing.Size(217, 161)
        Me._picTabs_1.TabIndex = 24
        Me._picTabs_1.TabStop = True
        '
        'lstUnits
        '
        Me.lstUnits.BackColor = System.Drawing.SystemColors.Window
        Me.lstUnits.ColumnWidth = 105
        Me.lstUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstUnits.ItemHeight = 14
        Me.lstUnits.Items.AddRange(New Object() {"Annually", "Daily", "Degrees", "Grams", "Monthly", "Ounces", "Pounds", "Resistance", "ROM", "Tolerance", "Weekly"})
        Me.lstUnits.Location = New System.Drawing.Point(8, 8)
        Me.lstUnits.MultiColumn = True
        Me.lstUnits.Name = "lstUnits"
        Me.lstUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstUnits.Size = New System.Drawing.Size(209, 144)
        Me.lstUnits.TabIndex = 25
        '
        'cmdBack
        '
        Me.cmdBack.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBack.Location = New System.Drawing.Point(8, 32)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBack.Size = New System.Drawing.Size(65, 25)
        Me.cmdBack.TabIndex = 23
        Me.cmdBack.Text = "Back"
        Me.cmdBack.UseVisualStyleBackColor = False
        '
        'cmdSpace
        '
        Me.cmdSpace.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSpace.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSpace.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSpace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSpace.Location = New System.Drawing.Point(88, 32)
        Me.cmdSpace.Name = "cmdSpace"
        Me.cmdSpace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSpace.Size = New System.Drawing.Size(73, 25)
        Me.cmdSpace.TabIndex = 22
        Me.cmdSpace.Text = "Space"
        Me.cmdSpace.UseVisualStyleBackColor = False
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(176, 32)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(65, 25)
        Me.cmdClear.TabIndex = 21
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        '_picTabs_0
        '
        Me._picTabs_0.BackColor = System.Drawing.SystemColors.Control
        Me._picTabs_0.Controls.Add(Me.cmdMinus5)
        Me._picTabs_0.Controls.Add(Me.cmdMinus1)
        Me._picTabs_0.Controls.Add(Me.cmdPlus1)
        Me._picTabs_0.Controls.Add(Me.cmdPlus5)
        Me._picTabs_0.Controls.Add(Me.cmdPercent)
        Me._picTabs_0.Controls.Add(Me.cmdPlus)
        Me._picTabs_0.Controls.Add(Me.cmdDash)
        Me._picTabs_0.Controls.Add(Me.cmdDot)
        Me._picTabs_0.Controls.Add(Me.cmdSlash)
        Me._picTabs_0.Controls.Add(Me.cmdHash)
        Me._picTabs_0.Controls.Add(Me.cmd0)
        Me._picTabs_0.Controls.Add(Me.cmd9)
        Me._picTabs_0.Controls.Add(Me.cmd8)
        Me._picTabs_0.Controls.Add(Me.cmd7)
        Me._picTabs_0.Controls.Add(Me.cmd6)
        Me._picTabs_0.Controls.Add(Me.cmd5)
        Me._picTabs_0.Controls.Add(Me.cmd4)
        Me._picTabs_0.Controls.Add(Me.cmd3)
        Me._picTabs_0.Controls.Add(Me.cmd2)
        Me._picTabs_0.Controls.Add(Me.cmd1)
        Me._picTabs_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._picTabs_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._picTabs_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._picTabs_0.Location = New System.Drawing.Point(6, 3)
        Me._picTabs_0.Name = "_picTabs_0"
        Me._picTabs_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._picTabs_0.Size = New System.Drawing.Size(219, 163)
        Me._picTabs_0.TabIndex = 4
        Me._picTabs_0.TabStop = True
        '
        'cmdPercent
        '
        Me.cmdPercent.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPercent.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPercent.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPercent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPercent.Location = New System.Drawing.Point(129, 0)
        Me.cmdPercent.Name = "cmdPercent"
        Me.cmdPercent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPercent.Size = New System.Drawing.Size(41, 41)
        Me.cmdPercent.TabIndex = 20
        Me.cmdPercent.Text = "%"
        Me.cmdPercent.UseVisualStyleBackColor = False
        '
        'cmdPlus
        '
        Me.cmdPlus.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlus.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlus.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlus.Location = New System.Drawing.Point(129, 120)
        Me.cmdPlus.Name = "cmdPlus"
        Me.cmdPlus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlus.Size = New System.Drawing.Size(41, 41)
        Me.cmdPlus.TabIndex = 19
        Me.cmdPlus.Text = "+"
        Me.cmdPlus.UseVisualStyleBackColor = False
        '
        'cmdDash
        '
        Me.cmdDash.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDash.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDash.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDash.Location = New System.Drawing.Point(129, 80)
        Me.cmdDash.Name = "cmdDash"
        Me.cmdDash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDash.Size = New System.Drawing.Size(41, 41)
        Me.cmdDash.TabIndex = 18
        Me.cmdDash.Text = "-"
        Me.cmdDash.UseVisualStyleBackColor = False
        '
        'cmdDot
        '
        Me.cmdDot.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDot.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDot.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDot.Location = New System.Drawing.Point(0, 120)
        Me.cmdDot.Name = "cmdDot"
        Me.cmdDot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDot.Size = New System.Drawing.Size(41, 41)
        Me.cmdDot.TabIndex = 17
        Me.cmdDot.Text = "."
        Me.cmdDot.UseVisualStyleBackColor = False
        '
        'cmdSlash
        '
        Me.cmdSlash.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSlash.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSlash.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSlash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSlash.Location = New System.Drawing.Point(129, 40)
        Me.cmdSlash.Name = "cmdSlash"
        Me.cmdSlash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSlash.Size = New System.Drawing.Size(41, 41)
        Me.cmdSlash.TabIndex = 16
        Me.cmdSlash.Text = "/"
        Me.cmdSlash.UseVisualStyleBackColor = False
        '
        'cmdHash
        '
        Me.cmdHash.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHash.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHash.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHash.Location = New System.Drawing.Point(80, 120)
        Me.cmdHash.Name = "cmdHash"
        Me.cmdHash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHash.Size = New System.Drawing.Size(41, 41)
        Me.cmdHash.TabIndex = 15
        Me.cmdHash.Text = "#"
        Me.cmdHash.UseVisualStyleBackColor = False
        '
        'cmd0
        '
        Me.cmd0.BackColor = System.Drawing.SystemColors.Control
        Me.cmd0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd0.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd0.Location = New System.Drawing.Point(40, 120)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd0.Size = New System.Drawing.Size(40, 41)
        Me.cmd0.TabIndex = 14
        Me.cmd0.Text = "0"
        Me.cmd0.UseVisualStyleBackColor = False
        '
        'cmd9
        '
        Me.cmd9.BackColor = System.Drawing.SystemColors.Control
        Me.cmd9.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd9.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd9.Location = New System.Drawing.Point(80, 0)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd9.Size = New System.Drawing.Size(41, 41)
        Me.cmd9.TabIndex = 13
        Me.cmd9.Text = "9"
        Me.cmd9.UseVisualStyleBackColor = False
        '
        'cmd8
        '
        Me.cmd8.BackColor = System.Drawing.SystemColors.Control
        Me.cmd8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd8.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd8.Location = New System.Drawing.Point(40, 0)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd8.Size = New System.Drawing.Size(40, 41)
        Me.cmd8.TabIndex = 12
        Me.cmd8.Text = "8"
        Me.cmd8.UseVisualStyleBackColor = False
        '
        'cmd7
        '
        Me.cmd7.BackColor = System.Drawing.SystemColors.Control
        Me.cmd7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd7.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd7.Location = New System.Drawing.Point(0, 0)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd7.Size = New System.Drawing.Size(41, 41)
        Me.cmd7.TabIndex = 11
        Me.cmd7.Text = "7"
        Me.cmd7.UseVisualStyleBackColor = False
        '
        'cmd6
        '
        Me.cmd6.BackColor = System.Drawing.SystemColors.Control
        Me.cmd6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd6.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd6.Location = New System.Drawing.Point(80, 40)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd6.Size = New System.Drawing.Size(41, 41)
        Me.cmd6.TabIndex = 10
        Me.cmd6.Text = "6"
        Me.cmd6.UseVisualStyleBackColor = False
        '
        'cmd5
        '
        Me.cmd5.BackColor = System.Drawing.SystemColors.Control
        Me.cmd5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd5.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd5.Location = New System.Drawing.Point(40, 40)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd5.Size = New System.Drawing.Size(40, 41)
        Me.cmd5.TabIndex = 9
        Me.cmd5.Text = "5"
        Me.cmd5.UseVisualStyleBackColor = False
        '
        'cmd4
        '
        Me.cmd4.BackColor = System.Drawing.SystemColors.Control
        Me.cmd4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd4.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd4.Location = New System.Drawing.Point(0, 40)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd4.Size = New System.Drawing.Size(41, 41)
        Me.cmd4.TabIndex = 8
        Me.cmd4.Text = "4"
        Me.cmd4.UseVisualStyleBackColor = False
        '
        'cmd3
        '
        Me.cmd3.BackColor = System.Drawing.SystemColors.Control
        Me.cmd3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd3.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd3.Location = New System.Drawing.Point(80, 80)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd3.Size = New System.Drawing.Size(41, 41)
        Me.cmd3.TabIndex = 7
        Me.cmd3.Text = "3"
        Me.cmd3.UseVisualStyleBackColor = False
        '
        'cmd2
        '
        Me.cmd2.BackColor = System.Drawing.SystemColors.Control
        Me.cmd2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd2.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd2.Location = New System.Drawing.Point(40, 80)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd2.Size = New System.Drawing.Size(40, 41)
        Me.cmd2.TabIndex = 6
        Me.cmd2.Text = "2"
        Me.cmd2.UseVisualStyleBackColor = False
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.SystemColors.Control
        Me.cmd1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd1.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd1.Location = New System.Drawing.Point(0, 80)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd1.Size = New System.Drawing.Size(41, 41)
        Me.cmd1.TabIndex = 5
        Me.cmd1.Text = "1"
        Me.cmd1.UseVisualStyleBackColor = False
        '
        'txtInsert
        '
        Me.txtInsert.AcceptsReturn = True
        Me.txtInsert.BackColor = System.Drawing.SystemColors.Window
        Me.txtInsert.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInsert.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInsert.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInsert.Location = New System.Drawing.Point(8, 8)
        Me.txtInsert.MaxLength = 0
        Me.txtInsert.Name = "txtInsert"
        Me.txtInsert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInsert.Size = New System.Drawing.Size(233, 20)
        Me.txtInsert.TabIndex = 3
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(161, 272)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(76, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(8, 272)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(76, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'tabNumpick
        '
        Me.tabNumpick.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabNumpick.Controls.Add(Me.tabNumbers)
        Me.tabNumpick.Controls.Add(Me.tabUnits)
        Me.tabNumpick.Controls.Add(Me.tabOther)
        Me.tabNumpick.Location = New System.Drawing.Point(8, 64)
        Me.tabNumpick.Multiline = True
        Me.tabNumpick.Name = "tabNumpick"
        Me.tabNumpick.SelectedIndex = 0
        Me.tabNumpick.Size = New System.Drawing.Size(233, 195)
        Me.tabNumpick.TabIndex = 31
        '
        'tabNumbers
        '
        Me.tabNumbers.Controls.Add(Me._picTabs_0)
        Me.tabNumbers.Location = New System.Drawing.Point(4, 4)
        Me.tabNumbers.Name = "tabNumbers"
        Me.tabNumbers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNumbers.Size = New System.Drawing.Size(225, 168)
        Me.tabNumbers.TabIndex = 0
        Me.tabNumbers.Text = "Numbers"
        Me.tabNumbers.UseVisualStyleBackColor = True
        '
        'tabUnits
        '
        Me.tabUnits.Controls.Add(Me._picTabs_1)
        Me.tabUnits.Location = New System.Drawing.Point(4, 4)
        Me.tabUnits.Name = "tabUnits"
        Me.tabUnits.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUnits.Size = New System.Drawing.Size(225, 168)
        Me.tabUnits.TabIndex = 1
        Me.tabUnits.Text = "Units"
        Me.tabUnits.UseVisualStyleBackColor = True
        '
        'tabOther
        '
        Me.tabOther.Controls.Add(Me._picTabs_2)
        Me.tabOther.Location = New System.Drawing.Point(4, 4)
        Me.tabOther.Name = "tabOther"
        Me.tabOther.Size = New System.Drawing.Size(225, 168)
        Me.tabOther.TabIndex = 2
        Me.tabOther.Text = "Other"
        Me.tabOther.UseVisualStyleBackColor = True
        '
        'frmNumPick
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(249, 300)
        Me.Controls.Add(Me.tabNumpick)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdSpace)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.txtInsert)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(189, 232)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNumPick"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quick Pick"
        Me._picTabs_2.ResumeLayout(False)
        Me._picTabs_1.ResumeLayout(False)
        Me._picTabs_0.ResumeLayout(False)
        Me.tabNumpick.ResumeLayout(False)
        Me.tabNumbers.ResumeLayout(False)
        Me.tabUnits.ResumeLayout(False)
        Me.tabOther.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabNumpick As System.Windows.Forms.TabControl
    Friend WithEvents tabNumbers As System.Windows.Forms.TabPage
    Friend WithEvents tabUnits As System.Windows.Forms.TabPage
    Friend WithEvents tabOther As System.Windows.Forms.TabPage
End Class
