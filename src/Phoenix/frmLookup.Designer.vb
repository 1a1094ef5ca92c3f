<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLookup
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
        Me.lblView = New System.Windows.Forms.Label()
        Me.lblSortBy = New System.Windows.Forms.Label()
        Me.lblFind = New System.Windows.Forms.Label()
        Me.txtSearchFor = New System.Windows.Forms.TextBox()
        Me.cboSortBy = New System.Windows.Forms.ComboBox()
        Me.cboViewBy = New System.Windows.Forms.ComboBox()
        Me.flxLookup = New System.Windows.Forms.DataGridView()
        Me.cmdDecimal = New System.Windows.Forms.Button()
        Me.cmd0 = New System.Windows.Forms.Button()
        Me.cmd3 = New System.Windows.Forms.Button()
        Me.cmd2 = New System.Windows.Forms.Button()
        Me.cmd1 = New System.Windows.Forms.Button()
        Me.cmd6 = New System.Windows.Forms.Button()
        Me.cmd5 = New System.Windows.Forms.Button()
        Me.cmd4 = New System.Windows.Forms.Button()
        Me.cmd9 = New System.Windows.Forms.Button()
        Me.cmd8 = New System.Windows.Forms.Button()
        Me.cmd7 = New System.Windows.Forms.Button()
        Me.cmdM = New System.Windows.Forms.Button()
        Me.cmdN = New System.Windows.Forms.Button()
        Me.cmdB = New System.Windows.Forms.Button()
        Me.cmdV = New System.Windows.Forms.Button()
        Me.cmdC = New System.Windows.Forms.Button()
        Me.cmdX = New System.Windows.Forms.Button()
        Me.cmdZ = New System.Windows.Forms.Button()
        Me.cmdL = New System.Windows.Forms.Button()
        Me.cmdK = New System.Windows.Forms.Button()
        Me.cmdJ = New System.Windows.Forms.Button()
        Me.cmdH = New System.Windows.Forms.Button()
        Me.cmdG = New System.Windows.Forms.Button()
        Me.cmdF = New System.Windows.Forms.Button()
        Me.cmdD = New System.Windows.Forms.Button()
        Me.cmdS = New System.Windows.Forms.Button()
        Me.cmdA = New System.Windows.Forms.Button()
        Me.cmdP = New System.Windows.Forms.Button()
        Me.cmdO = New System.Windows.Forms.Button()
        Me.cmdI = New System.Windows.Forms.Button()
        Me.cmdU = New System.Windows.Forms.Button()
        Me.cmdY = New System.Windows.Forms.Button()
        Me.cmdT = New System.Windows.Forms.Button()
        Me.cmdR = New System.Windows.Forms.Button()
        Me.cmdE = New System.Windows.Forms.Button()
        Me.cmdW = New System.Windows.Forms.Button()
        Me.cmdQ = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ckMultiSelect = New System.Windows.Forms.CheckBox()
        Me.cmdKeyboard = New System.Windows.Forms.Button()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.tmrFillDataTable = New System.Windows.Forms.Timer(Me.components)
        CType(Me.flxLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblView
        '
        Me.lblView.BackColor = System.Drawing.SystemColors.Control
        Me.lblView.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblView.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblView.Location = New System.Drawing.Point(428, 8)
        Me.lblView.Name = "lblView"
        Me.lblView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblView.Size = New System.Drawing.Size(41, 17)
        Me.lblView.TabIndex = 11
        Me.lblView.Text = "View:"
        '
        'lblSortBy
        '
        Me.lblSortBy.BackColor = System.Drawing.SystemColors.Control
        Me.lblSortBy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSortBy.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSortBy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSortBy.Location = New System.Drawing.Point(217, 8)
        Me.lblSortBy.Name = "lblSortBy"
        Me.lblSortBy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSortBy.Size = New System.Drawing.Size(57, 17)
        Me.lblSortBy.TabIndex = 10
        Me.lblSortBy.Text = "Sort By:"
        '
        'lblFind
        '
        Me.lblFind.BackColor = System.Drawing.SystemColors.Control
        Me.lblFind.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFind.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFind.Location = New System.Drawing.Point(12, 8)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFind.Size = New System.Drawing.Size(33, 17)
        Me.lblFind.TabIndex = 9
        Me.lblFind.Text = "Find:"
        '
        'txtSearchFor
        '
        Me.txtSearchFor.Location = New System.Drawing.Point(56, 7)
        Me.txtSearchFor.Name = "txtSearchFor"
        Me.txtSearchFor.Size = New System.Drawing.Size(159, 20)
        Me.txtSearchFor.TabIndex = 12
        '
        'cboSortBy
        '
        Me.cboSortBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSortBy.FormattingEnabled = True
        Me.cboSortBy.Location = New System.Drawing.Point(279, 6)
        Me.cboSortBy.Name = "cboSortBy"
        Me.cboSortBy.Size = New System.Drawing.Size(142, 21)
        Me.cboSortBy.TabIndex = 13
        '
        'cboViewBy
        '
        Me.cboViewBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboViewBy.FormattingEnabled = True
        Me.cboViewBy.Location = New System.Drawing.Point(475, 5)
        Me.cboViewBy.Name = "cboViewBy"
        Me.cboViewBy.Size = New System.Drawing.Size(139, 21)
        Me.cboViewBy.TabIndex = 14
        '
        'flxLookup
        '
        Me.flxLookup.AllowUserToAddRows = False
        Me.flxLookup.AllowUserToDeleteRows = False
        Me.flxLookup.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.flxLookup.ColumnHeadersHeight = 20
        Me.flxLookup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.flxLookup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.flxLookup.Location = New System.Drawing.Point(12, 35)
        Me.flxLookup.MultiSelect = False
        Me.flxLookup.Name = "flxLookup"
        Me.flxLookup.ReadOnly = True
        Me.flxLookup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.flxLookup.Size = New System.Drawing.Size(494, 261)
        Me.flxLookup.TabIndex = 15
        '
        'cmdDecimal
        '
        Me.cmdDecimal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDecimal.Location = New System.Drawing.Point(456, 338)
        Me.cmdDecimal.Name = "cmdDecimal"
        Me.cmdDecimal.Size = New System.Drawing.Size(40, 35)
        Me.cmdDecimal.TabIndex = 85
        Me.cmdDecimal.Text = "."
        Me.cmdDecimal.UseVisualStyleBackColor = True
        '
        'cmd0
        '
        Me.cmd0.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd0.Location = New System.Drawing.Point(456, 372)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(40, 35)
        Me.cmd0.TabIndex = 84
        Me.cmd0.Text = "0"
        Me.cmd0.UseVisualStyleBackColor = True
        '
        'cmd3
        '
        Me.cmd3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd3.Location = New System.Drawing.Point(574, 372)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(40, 35)
        Me.cmd3.TabIndex = 83
        Me.cmd3.Text = "3"
        Me.cmd3.UseVisualStyleBackColor = True
        '
        'cmd2
        '
        Me.cmd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd2.Location = New System.Drawing.Point(535, 372)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(40, 35)
        Me.cmd2.TabIndex = 82
        Me.cmd2.Text = "2"
        Me.cmd2.UseVisualStyleBackColor = True
        '
        'cmd1
        '
        Me.cmd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1.Location = New System.Drawing.Point(495, 372)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(40, 35)
        Me.cmd1.TabIndex = 81
        Me.cmd1.Text = "1"
        Me.cmd1.UseVisualStyleBackColor = True
        '
        'cmd6
        '
        Me.cmd6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd6.Location = New System.Drawing.Point(574, 338)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(40, 35)
        Me.cmd6.TabIndex = 80
        Me.cmd6.Text = "6"
        Me.cmd6.UseVisualStyleBackColor = True
        '
        'cmd5
        '
        Me.cmd5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd5.Location = New System.Drawing.Point(535, 338)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(40, 35)
        Me.cmd5.TabIndex = 79
        Me.cmd5.Text = "5"
        Me.cmd5.UseVisualStyleBackColor = True
        '
        'cmd4
        '
        Me.cmd4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd4.Location = New System.Drawing.Point(495, 338)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(40, 35)
        Me.cmd4.TabIndex = 78
        Me.cmd4.Text = "4"
        Me.cmd4.UseVisualStyleBackColor = True
        '
        'cmd9
        '
        Me.cmd9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd9.Location = New System.Drawing.Point(574, 304)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(40, 35)
        Me.cmd9.TabIndex = 77
        Me.cmd9.Text = "9"
        Me.cmd9.UseVisualStyleBackColor = True
        '
        'cmd8
        '
        Me.cmd8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd8.Location = New System.Drawing.Point(535, 304)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(40, 35)
        Me.cmd8.TabIndex = 76
        Me.cmd8.Text = "8"
        Me.cmd8.UseVisualStyleBackColor = True
        '
        'cmd7
        '
        Me.cmd7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd7.Location = New System.Drawing.Point(495, 304)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(40, 35)
        Me.cmd7.TabIndex = 75
        Me.cmd7.Text = "7"
        Me.cmd7.UseVisualStyleBackColor = True
        '
        'cmdM
        '
        Me.cmdM.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdM.Location = New System.Drawing.Point(321, 371)
        Me.cmdM.Name = "cmdM"
        Me.cmdM.Size = New System.Drawing.Size(45, 35)
        Me.cmdM.TabIndex = 74
        Me.cmdM.Text = "M"
        Me.cmdM.UseVisualStyleBackColor = True
        '
        'cmdN
        '
        Me.cmdN.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdN.Location = New System.Drawing.Point(277, 371)
        Me.cmdN.Name = "cmdN"
        Me.cmdN.Size = New System.Drawing.Size(45, 35)
        Me.cmdN.TabIndex = 73
        Me.cmdN.Text = "N"
        Me.cmdN.UseVisualStyleBackColor = True
        '
        'cmdB
        '
        Me.cmdB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdB.Location = New System.Drawing.Point(232, 371)
        Me.cmdB.Name = "cmdB"
        Me.cmdB.Size = New System.Drawing.Size(45, 35)
        Me.cmdB.TabIndex = 72
        Me.cmdB.Text = "B"
        Me.cmdB.UseVisualStyleBackColor = True
        '
        'cmdV
        '
        Me.cmdV.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdV.Location = New System.Drawing.Point(188, 371)
        Me.cmdV.Name = "cmdV"
        Me.cmdV.Size = New System.Drawing.Size(45, 35)
        Me.cmdV.TabIndex = 71
        Me.cmdV.Text = "V"
        Me.cmdV.UseVisualStyleBackColor = True
        '
        'cmdC
        '
        Me.cmdC.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdC.Location = New System.Drawing.Point(144, 371)
        Me.cmdC.Name = "cmdC"
        Me.cmdC.Size = New System.Drawing.Size(45, 35)
        Me.cmdC.TabIndex = 70
        Me.cmdC.Text = "C"
        Me.cmdC.UseVisualStyleBackColor = True
        '
        'cmdX
        '
        Me.cmdX.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdX.Location = New System.Drawing.Point(100, 371)
        Me.cmdX.Name = "cmdX"
        Me.cmdX.Size = New System.Drawing.Size(45, 35)
        Me.cmdX.TabIndex = 69
        Me.cmdX.Text = "X"
        Me.cmdX.UseVisualStyleBackColor = True
        '
        'cmdZ
        '
        Me.cmdZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdZ.Location = New System.Drawing.Point(55, 371)
        Me.cmdZ.Name = "cmdZ"
        Me.cmdZ.Size = New System.Drawing.Size(45, 35)
        Me.cmdZ.TabIndex = 68
        Me.cmdZ.Text = "Z"
        Me.cmdZ.UseVisualStyleBackColor = True
        '
        'cmdL
        '
        Me.cmdL.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdL.Location = New System.Drawing.Point(376, 336)
        Me.cmdL.Name = "cmdL"
        Me.cmdL.Size = New System.Drawing.Size(45, 35)
        Me.cmdL.TabIndex = 67
        Me.cmdL.Text = "L"
        Me.cmdL.UseVisualStyleBackColor = True
        '
        'cmdK
        '
        Me.cmdK.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdK.Location = New System.Drawing.Point(332, 336)
        Me.cmdK.Name = "cmdK"
        Me.cmdK.Size = New System.Drawing.Size(45, 35)
        Me.cmdK.TabIndex = 66
        Me.cmdK.Text = "K"
        Me.cmdK.UseVisualStyleBackColor = True
        '
        'cmdJ
        '
        Me.cmdJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJ.Location = New System.Drawing.Point(288, 336)
        Me.cmdJ.Name = "cmdJ"
        Me.cmdJ.Size = New System.Drawing.Size(45, 35)
        Me.cmdJ.TabIndex = 65
        Me.cmdJ.Text = "J"
        Me.cmdJ.UseVisualStyleBackColor = True
        '
        'cmdH
        '
        Me.cmdH.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdH.Location = New System.Drawing.Point(244, 336)
        Me.cmdH.Name = "cmdH"
        Me.cmdH.Size = New System.Drawing.Size(45, 35)
        Me.cmdH.TabIndex = 64
        Me.cmdH.Text = "H"
        Me.cmdH.UseVisualStyleBackColor = True
        '
        'cmdG
        '
        Me.cmdG.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdG.Location = New System.Drawing.Point(200, 336)
        Me.cmdG.Name = "cmdG"
        Me.cmdG.Size = New System.Drawing.Size(45, 35)
        Me.cmdG.TabIndex = 63
        Me.cmdG.Text = "G"
        Me.cmdG.UseVisualStyleBackColor = True
        '
        'cmdF
        '
        Me.cmdF.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdF.Location = New System.Drawing.Point(156, 336)
        Me.cmdF.Name = "cmdF"
        Me.cmdF.Size = New System.Drawing.Size(45, 35)
        Me.cmdF.TabIndex = 62
        Me.cmdF.Text = "F"
        Me.cmdF.UseVisualStyleBackColor = True
        '
        'cmdD
        '
        Me.cmdD.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdD.Location = New System.Drawing.Point(112, 336)
        Me.cmdD.Name = "cmdD"
        Me.cmdD.Size = New System.Drawing.Size(45, 35)
        Me.cmdD.TabIndex = 61
        Me.cmdD.Text = "D"
        Me.cmdD.UseVisualStyleBackColor = True
        '
        'cmdS
        '
        Me.cmdS.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdS.Location = New System.Drawing.Point(68, 336)
        Me.cmdS.Name = "cmdS"
        Me.cmdS.Size = New System.Drawing.Size(45, 35)
        Me.cmdS.TabIndex = 60
        Me.cmdS.Text = "S"
        Me.cmdS.UseVisualStyleBackColor = True
        '
        'cmdA
        '
        Me.cmdA.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdA.Location = New System.Drawing.Point(23, 336)
        Me.cmdA.Name = "cmdA"
        Me.cmdA.Size = New System.Drawing.Size(45, 35)
        Me.cmdA.TabIndex = 59
        Me.cmdA.Text = "A"
        Me.cmdA.UseVisualStyleBackColor = True
        '
        'cmdP
        '
        Me.cmdP.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdP.Location = New System.Drawing.Point(402, 302)
        Me.cmdP.Name = "cmdP"
        Me.cmdP.Size = New System.Drawing.Size(45, 35)
        Me.cmdP.TabIndex = 58
        Me.cmdP.Text = "P"
        Me.cmdP.UseVisualStyleBackColor = True
        '
        'cmdO
        '
        Me.cmdO.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdO.Location = New System.Drawing.Point(358, 302)
        Me.cmdO.Name = "cmdO"
        Me.cmdO.Size = New System.Drawing.Size(45, 35)
        Me.cmdO.TabIndex = 57
        Me.cmdO.Text = "O"
        Me.cmdO.UseVisualStyleBackColor = True
        '
        'cmdI
        '
        Me.cmdI.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdI.Location = New System.Drawing.Point(314, 302)
        Me.cmdI.Name = "cmdI"
        Me.cmdI.Size = New System.Drawing.Size(45, 35)
        Me.cmdI.TabIndex = 56
        Me.cmdI.Text = "I"
        Me.cmdI.UseVisualStyleBackColor = True
        '
        'cmdU
        '
        Me.cmdU.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdU.Location = New System.Drawing.Point(270, 302)
        Me.cmdU.Name = "cmdU"
        Me.cmdU.Size = New System.Drawing.Size(45, 35)
        Me.cmdU.TabIndex = 55
        Me.cmdU.Text = "U"
        Me.cmdU.UseVisualStyleBackColor = True
        '
        'cmdY
        '
        Me.cmdY.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdY.Location = New System.Drawing.Point(225, 302)
        Me.cmdY.Name = "cmdY"
        Me.cmdY.Size = New System.Drawing.Size(45, 35)
        Me.cmdY.TabIndex = 54
        Me.cmdY.Text = "Y"
        Me.cmdY.UseVisualStyleBackColor = True
        '
        'cmdT
        '
        Me.cmdT.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdT.Location = New System.Drawing.Point(181, 302)
        Me.cmdT.Name = "cmdT"
        Me.cmdT.Size = New System.Drawing.Size(45, 35)
        Me.cmdT.TabIndex = 53
        Me.cmdT.Text = "T"
        Me.cmdT.UseVisualStyleBackColor = True
        '
        'cmdR
        '
        Me.cmdR.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdR.Location = New System.Drawing.Point(137, 302)
        Me.cmdR.Name = "cmdR"
        Me.cmdR.Size = New System.Drawing.Size(45, 35)
        Me.cmdR.TabIndex = 52
        Me.cmdR.Text = "R"
        Me.cmdR.UseVisualStyleBackColor = True
        '
        'cmdE
        '
        Me.cmdE.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdE.Location = New System.Drawing.Point(93, 302)
        Me.cmdE.Name = "cmdE"
        Me.cmdE.Size = New System.Drawing.Size(45, 35)
        Me.cmdE.TabIndex = 51
        Me.cmdE.Text = "E"
        Me.cmdE.UseVisualStyleBackColor = True
        '
        'cmdW
        '
        Me.cmdW.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdW.Location = New System.Drawing.Point(49, 302)
        Me.cmdW.Name = "cmdW"
        Me.cmdW.Size = New System.Drawing.Size(45, 35)
        Me.cmdW.TabIndex = 50
        Me.cmdW.Text = "W"
        Me.cmdW.UseVisualStyleBackColor = True
        '
        'cmdQ
        '
        Me.cmdQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQ.Location = New System.Drawing.Point(5, 302)
        Me.cmdQ.Name = "cmdQ"
        Me.cmdQ.Size = New System.Drawing.Size(45, 35)
        Me.cmdQ.TabIndex = 49
        Me.cmdQ.Text = "Q"
        Me.cmdQ.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ckMultiSelect)
        Me.Panel1.Controls.Add(Me.cmdKeyboard)
        Me.Panel1.Controls.Add(Me.cmdEdit)
        Me.Panel1.Controls.Add(Me.cmdAdd)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdOK)
        Me.Panel1.Location = New System.Drawing.Point(512, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(102, 263)
        Me.Panel1.TabIndex = 86
        '
        'ckMultiSelect
        '
        Me.ckMultiSelect.AutoSize = True
        Me.ckMultiSelect.Location = New System.Drawing.Point(7, 112)
        Me.ckMultiSelect.Name = "ckMultiSelect"
        Me.ckMultiSelect.Size = New System.Drawing.Size(76, 17)
        Me.ckMultiSelect.TabIndex = 6
        Me.ckMultiSelect.Text = "Multiselect"
        Me.ckMultiSelect.UseVisualStyleBackColor = True
        '
        'cmdKeyboard
        '
        Me.cmdKeyboard.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdKeyboard.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdKeyboard.Location = New System.Drawing.Point(3, 227)
        Me.cmdKeyboard.Name = "cmdKeyboard"
        Me.cmdKeyboard.Size = New System.Drawing.Size(92, 30)
        Me.cmdKeyboard.TabIndex = 5
        Me.cmdKeyboard.Text = "&Keyboard"
        Me.cmdKeyboard.Visible = False
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(3, 75)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(91, 30)
        Me.cmdEdit.TabIndex = 4
        Me.cmdEdit.Text = "&Edit"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(3, 39)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(91, 30)
        Me.cmdAdd.TabIndex = 3
        Me.cmdAdd.Text = "&Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(3, 189)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 30)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdOK.Location = New System.Drawing.Point(3, 3)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 30)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "&OK"
        '
        'frmLookup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(621, 411)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdDecimal)
        Me.Controls.Add(Me.cmd0)
        Me.Controls.Add(Me.cmd3)
        Me.Controls.Add(Me.cmd2)
        Me.Controls.Add(Me.cmd1)
        Me.Controls.Add(Me.cmd6)
        Me.Controls.Add(Me.cmd5)
        Me.Controls.Add(Me.cmd4)
        Me.Controls.Add(Me.cmd9)
        Me.Controls.Add(Me.cmd8)
        Me.Controls.Add(Me.cmd7)
        Me.Controls.Add(Me.cmdM)
        Me.Controls.Add(Me.cmdN)
        Me.Controls.Add(Me.cmdB)
        Me.Controls.Add(Me.cmdV)
        Me.Controls.Add(Me.cmdC)
        Me.Controls.Add(Me.cmdX)
        Me.Controls.Add(Me.cmdZ)
        Me.Controls.Add(Me.cmdL)
        Me.Controls.Add(Me.cmdK)
        Me.Controls.Add(Me.cmdJ)
        Me.Controls.Add(Me.cmdH)
        Me.Controls.Add(Me.cmdG)
        Me.Controls.Add(Me.cmdF)
        Me.Controls.Add(Me.cmdD)
        Me.Controls.Add(Me.cmdS)
        Me.Controls.Add(Me.cmdA)
        Me.Controls.Add(Me.cmdP)
        Me.Controls.Add(Me.cmdO)
        Me.Controls.Add(Me.cmdI)
        Me.Controls.Add(Me.cmdU)
        Me.Controls.Add(Me.cmdY)
        Me.Controls.Add(Me.cmdT)
        Me.Controls.Add(Me.cmdR)
        Me.Controls.Add(Me.cmdE)
        Me.Controls.Add(Me.cmdW)
        Me.Controls.Add(Me.cmdQ)
        Me.Controls.Add(Me.flxLookup)
        Me.Controls.Add(Me.cboViewBy)
        Me.Controls.Add(Me.cboSortBy)
        Me.Controls.Add(Me.txtSearchFor)
        Me.Controls.Add(Me.lblView)
        Me.Controls.Add(Me.lblSortBy)
        Me.Controls.Add(Me.lblFind)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLookup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.flxLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lblView As System.Windows.Forms.Label
    Public WithEvents lblSortBy As System.Windows.Forms.Label
    Public WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents txtSearchFor As System.Windows.Forms.TextBox
    Friend WithEvents cboSortBy As System.Windows.Forms.ComboBox
    Friend WithEvents cboViewBy As System.Windows.Forms.ComboBox
    Friend WithEvents flxLookup As System.Windows.Forms.DataGridView
    Friend WithEvents cmdDecimal As System.Windows.Forms.Button
    Friend WithEvents cmd0 As System.Windows.Forms.Button
    Friend WithEvents cmd3 As System.Windows.Forms.Button
    Friend WithEvents cmd2 As System.Windows.Forms.Button
    Friend WithEvents cmd1 As System.Windows.Forms.Button
    Friend WithEvents cmd6 As System.Windows.Forms.Button
    Friend WithEvents cmd5 As System.Windows.Forms.Button
    Friend WithEvents cmd4 As System.Windows.Forms.Button
    Friend WithEvents cmd9 As System.Windows.Forms.Button
    Friend WithEvents cmd8 As System.Windows.Forms.Button
    Friend WithEvents cmd7 As System.Windows.Forms.Button
    Friend WithEvents cmdM As System.Windows.Forms.Button
    Friend WithEvents cmdN As System.Windows.Forms.Button
    Friend WithEvents cmdB As System.Windows.Forms.Button
    Friend WithEvents cmdV As System.Windows.Forms.Button
    Friend WithEvents cmdC As System.Windows.Forms.Button
    Friend WithEvents cmdX As System.Windows.Forms.Button
    Friend WithEvents cmdZ As System.Windows.Forms.Button
    Friend WithEvents cmdL As System.Windows.Forms.Button
    Friend WithEvents cmdK As System.Windows.Forms.Button
    Friend WithEvents cmdJ As System.Windows.Forms.Button
    Friend WithEvents cmdH As System.Windows.Forms.Button
    Friend WithEvents cmdG As System.Windows.Forms.Button
    Friend WithEvents cmdF As System.Windows.Forms.Button
    Friend WithEvents cmdD As System.Windows.Forms.Button
    Friend WithEvents cmdS As System.Windows.Forms.Button
    Friend WithEvents cmdA As System.Windows.Forms.Button
    Friend WithEvents cmdP As System.Windows.Forms.Button
    Friend WithEvents cmdO As System.Windows.Forms.Button
    Friend WithEvents cmdI As System.Windows.Forms.Button
    Friend WithEvents cmdU As System.Windows.Forms.Button
    Friend WithEvents cmdY As System.Windows.Forms.Button
    Friend WithEvents cmdT As System.Windows.Forms.Button
    Friend WithEvents cmdR As System.Windows.Forms.Button
    Friend WithEvents cmdE As System.Windows.Forms.Button
    Friend WithEvents cmdW As System.Windows.Forms.Button
    Friend WithEvents cmdQ As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ckMultiSelect As System.Windows.Forms.CheckBox
    Friend WithEvents cmdKeyboard As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents tmrFillDataTable As Timer
End Class
