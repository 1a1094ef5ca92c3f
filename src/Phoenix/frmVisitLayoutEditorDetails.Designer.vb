<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVisitLayoutEditorDetails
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
        Me.txtPP = New System.Windows.Forms.TextBox()
        Me.gbLabels = New System.Windows.Forms.GroupBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPI = New System.Windows.Forms.TextBox()
        Me.txtDP = New System.Windows.Forms.TextBox()
        Me.txtP = New System.Windows.Forms.TextBox()
        Me.txtN = New System.Windows.Forms.TextBox()
        Me.txtI = New System.Windows.Forms.TextBox()
        Me.txtDI = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdLookupEncounterFont = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fraFont = New System.Windows.Forms.GroupBox()
        Me.udFontSize = New System.Windows.Forms.NumericUpDown()
        Me.txtFontName = New System.Windows.Forms.TextBox()
        Me.lblSelectField = New System.Windows.Forms.Label()
        Me.cboFields = New System.Windows.Forms.ComboBox()
        Me.gbLabels.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.fraFont.SuspendLayout()
        CType(Me.udFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPP
        '
        Me.txtPP.Location = New System.Drawing.Point(383, 140)
        Me.txtPP.Name = "txtPP"
        Me.txtPP.Size = New System.Drawing.Size(114, 20)
        Me.txtPP.TabIndex = 48
        '
        'gbLabels
        '
        Me.gbLabels.Controls.Add(Me.CheckBox7)
        Me.gbLabels.Controls.Add(Me.CheckBox6)
        Me.gbLabels.Controls.Add(Me.CheckBox5)
        Me.gbLabels.Controls.Add(Me.CheckBox4)
        Me.gbLabels.Controls.Add(Me.CheckBox3)
        Me.gbLabels.Controls.Add(Me.CheckBox2)
        Me.gbLabels.Controls.Add(Me.CheckBox1)
        Me.gbLabels.Controls.Add(Me.Label2)
        Me.gbLabels.Controls.Add(Me.txtPI)
        Me.gbLabels.Controls.Add(Me.txtPP)
        Me.gbLabels.Controls.Add(Me.txtDP)
        Me.gbLabels.Controls.Add(Me.txtP)
        Me.gbLabels.Controls.Add(Me.txtN)
        Me.gbLabels.Controls.Add(Me.txtI)
        Me.gbLabels.Controls.Add(Me.txtDI)
        Me.gbLabels.Location = New System.Drawing.Point(4, 87)
        Me.gbLabels.Name = "gbLabels"
        Me.gbLabels.Size = New System.Drawing.Size(513, 226)
        Me.gbLabels.TabIndex = 44
        Me.gbLabels.TabStop = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(4, 190)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(373, 17)
        Me.CheckBox7.TabIndex = 60
        Me.CheckBox7.Text = "Show this Field on Discharge Reports Compared to prior Progress Reports"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(4, 168)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(333, 17)
        Me.CheckBox6.TabIndex = 59
        Me.CheckBox6.Text = "Show this Field on Discharge Reports Compared to Initial Reports"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(4, 142)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(357, 17)
        Me.CheckBox5.TabIndex = 58
        Me.CheckBox5.Text = "Show this Field on Progress Notes compared to Prior Progress Reports"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(4, 117)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(310, 17)
        Me.CheckBox4.TabIndex = 57
        Me.CheckBox4.Text = "Show this Field on Progress Notes compared to Initial Exams"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(4, 92)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(187, 17)
        Me.CheckBox3.TabIndex = 56
        Me.CheckBox3.Text = "Show this Field on Progress Notes"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(4, 68)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(169, 17)
        Me.CheckBox2.TabIndex = 55
        Me.CheckBox2.Text = "Show this Field on Daily Notes"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(4, 42)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(197, 17)
        Me.CheckBox1.TabIndex = 54
        Me.CheckBox1.Text = "Show this Field on Initial Evaluations"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(372, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Header Caption"
        '
        'txtPI
        '
        Me.txtPI.Location = New System.Drawing.Point(383, 115)
        Me.txtPI.Name = "txtPI"
        Me.txtPI.Size = New System.Drawing.Size(114, 20)
        Me.txtPI.TabIndex = 51
        '
        'txtDP
        '
        Me.txtDP.Location = New System.Drawing.Point(383, 190)
        Me.txtDP.Name = "txtDP"
        Me.txtDP.Size = New System.Drawing.Size(114, 20)
        Me.txtDP.TabIndex = 50
        '
        'txtP
        '
        Me.txtP.Location = New System.Drawing.Point(383, 90)
        Me.txtP.Name = "txtP"
        Me.txtP.Size = New System.Drawing.Size(114, 20)
        Me.txtP.TabIndex = 48
        '
        'txtN
        '
        Me.txtN.Location = New System.Drawing.Point(383, 65)
        Me.txtN.Name = "txtN"
        Me.txtN.Size = New System.Drawing.Size(114, 20)
        Me.txtN.TabIndex = 47
        '
        'txtI
        '
        Me.txtI.Location = New System.Drawing.Point(383, 40)
        Me.txtI.Name = "txtI"
        Me.txtI.Size = New System.Drawing.Size(114, 20)
        Me.txtI.TabIndex = 46
        '
        'txtDI
        '
        Me.txtDI.Location = New System.Drawing.Point(383, 165)
        Me.txtDI.Name = "txtDI"
        Me.txtDI.Size = New System.Drawing.Size(114, 20)
        Me.txtDI.TabIndex = 46
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(371, 319)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 40
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdOK.Location = New System.Drawing.Point(3, 3)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(67, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(76, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(67, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdLookupEncounterFont
        '
        Me.cmdLookupEncounterFont.Location = New System.Drawing.Point(249, 17)
        Me.cmdLookupEncounterFont.Name = "cmdLookupEncounterFont"
        Me.cmdLookupEncounterFont.Size = New System.Drawing.Size(24, 19)
        Me.cmdLookupEncounterFont.TabIndex = 56
        Me.cmdLookupEncounterFont.Text = "..."
        Me.cmdLookupEncounterFont.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(286, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Font Size"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Font Name"
        '
        'fraFont
        '
        Me.fraFont.Controls.Add(Me.cmdLookupEncounterFont)
        Me.fraFont.Controls.Add(Me.Label5)
        Me.fraFont.Controls.Add(Me.Label1)
        Me.fraFont.Controls.Add(Me.udFontSize)
        Me.fraFont.Controls.Add(Me.txtFontName)
        Me.fraFont.Location = New System.Drawing.Point(4, 36)
        Me.fraFont.Name = "fraFont"
        Me.fraFont.Size = New System.Drawing.Size(513, 45)
        Me.fraFont.TabIndex = 45
        Me.fraFont.TabStop = False
        Me.fraFont.Text = "Font"
        '
        'udFontSize
        '
        Me.udFontSize.Location = New System.Drawing.Point(342, 18)
        Me.udFontSize.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.udFontSize.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.udFontSize.Name = "udFontSize"
        Me.udFontSize.Size = New System.Drawing.Size(65, 20)
        Me.udFontSize.TabIndex = 53
        Me.udFontSize.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'txtFontName
        '
        Me.txtFontName.Enabled = False
        Me.txtFontName.Location = New System.Drawing.Point(73, 17)
        Me.txtFontName.Name = "txtFontName"
        Me.txtFontName.Size = New System.Drawing.Size(177, 20)
        Me.txtFontName.TabIndex = 52
        '
        'lblSelectField
        '
        Me.lblSelectField.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelectField.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelectField.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectField.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelectField.Location = New System.Drawing.Point(1, 9)
        Me.lblSelectField.Name = "lblSelectField"
        Me.lblSelectField.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelectField.Size = New System.Drawing.Size(244, 21)
        Me.lblSelectField.TabIndex = 42
        Me.lblSelectField.Text = "Select or name the Field you want on the report"
        '
        'cboFields
        '
        Me.cboFields.FormattingEnabled = True
        Me.cboFields.Location = New System.Drawing.Point(253, 9)
        Me.cboFields.Name = "cboFields"
        Me.cboFields.Size = New System.Drawing.Size(174, 21)
        Me.cboFields.TabIndex = 41
        '
        'frmVisitLayoutEditorDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(529, 360)
        Me.Controls.Add(Me.gbLabels)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.fraFont)
        Me.Controls.Add(Me.lblSelectField)
        Me.Controls.Add(Me.cboFields)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVisitLayoutEditorDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Visit Layout Column Details"
        Me.gbLabels.ResumeLayout(False)
        Me.gbLabels.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.fraFont.ResumeLayout(False)
        Me.fraFont.PerformLayout()
        CType(Me.udFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtPP As System.Windows.Forms.TextBox
    Friend WithEvents gbLabels As System.Windows.Forms.GroupBox
    Friend WithEvents txtPI As System.Windows.Forms.TextBox
    Friend WithEvents txtDP As System.Windows.Forms.TextBox
    Friend WithEvents txtP As System.Windows.Forms.TextBox
    Friend WithEvents txtN As System.Windows.Forms.TextBox
    Friend WithEvents txtI As System.Windows.Forms.TextBox
    Friend WithEvents txtDI As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdLookupEncounterFont As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fraFont As System.Windows.Forms.GroupBox
    Friend WithEvents udFontSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtFontName As System.Windows.Forms.TextBox
    Public WithEvents lblSelectField As System.Windows.Forms.Label
    Friend WithEvents cboFields As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label2 As Label
End Class
