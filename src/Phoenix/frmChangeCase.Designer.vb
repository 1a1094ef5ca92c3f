<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeCase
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
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cboTables = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboFields = New System.Windows.Forms.ComboBox()
        Me.optLower = New System.Windows.Forms.RadioButton()
        Me.optUpper = New System.Windows.Forms.RadioButton()
        Me.optCapFirst = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdChangeCase = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(275, 271)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 32)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cboTables
        '
        Me.cboTables.FormattingEnabled = True
        Me.cboTables.Location = New System.Drawing.Point(206, 54)
        Me.cboTables.Name = "cboTables"
        Me.cboTables.Size = New System.Drawing.Size(163, 21)
        Me.cboTables.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "1. Select Data Table"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "2. Select the Field you wish to Change"
        '
        'cboFields
        '
        Me.cboFields.FormattingEnabled = True
        Me.cboFields.Location = New System.Drawing.Point(206, 81)
        Me.cboFields.Name = "cboFields"
        Me.cboFields.Size = New System.Drawing.Size(163, 21)
        Me.cboFields.TabIndex = 3
        '
        'optLower
        '
        Me.optLower.AutoSize = True
        Me.optLower.Location = New System.Drawing.Point(51, 19)
        Me.optLower.Name = "optLower"
        Me.optLower.Size = New System.Drawing.Size(191, 17)
        Me.optLower.TabIndex = 6
        Me.optLower.TabStop = True
        Me.optLower.Text = "Change all characters to lowercase"
        Me.optLower.UseVisualStyleBackColor = True
        '
        'optUpper
        '
        Me.optUpper.AutoSize = True
        Me.optUpper.Location = New System.Drawing.Point(51, 40)
        Me.optUpper.Name = "optUpper"
        Me.optUpper.Size = New System.Drawing.Size(208, 17)
        Me.optUpper.TabIndex = 7
        Me.optUpper.TabStop = True
        Me.optUpper.Text = "Change all characters to UPPERCASE"
        Me.optUpper.UseVisualStyleBackColor = True
        '
        'optCapFirst
        '
        Me.optCapFirst.AutoSize = True
        Me.optCapFirst.Location = New System.Drawing.Point(51, 62)
        Me.optCapFirst.Name = "optCapFirst"
        Me.optCapFirst.Size = New System.Drawing.Size(190, 17)
        Me.optCapFirst.TabIndex = 8
        Me.optCapFirst.TabStop = True
        Me.optCapFirst.Text = "Change all first letters to uppercase"
        Me.optCapFirst.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optLower)
        Me.GroupBox1.Controls.Add(Me.optCapFirst)
        Me.GroupBox1.Controls.Add(Me.optUpper)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(363, 93)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "3. Select how you would like the data to look"
        '
        'cmdChangeCase
        '
        Me.cmdChangeCase.Location = New System.Drawing.Point(52, 19)
        Me.cmdChangeCase.Name = "cmdChangeCase"
        Me.cmdChangeCase.Size = New System.Drawing.Size(190, 28)
        Me.cmdChangeCase.TabIndex = 10
        Me.cmdChangeCase.Text = "Change Case"
        Me.cmdChangeCase.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdChangeCase)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 207)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(363, 58)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "4. Press the Change Case button to change the way your data looks:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(357, 32)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "You can use this utilty to change the case of the data in your tables. Follow the" & _
    " steps below to make the changes."
        '
        'frmChangeCase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 312)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboFields)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboTables)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmChangeCase"
        Me.Text = "Change Case"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cboTables As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboFields As System.Windows.Forms.ComboBox
    Friend WithEvents optLower As System.Windows.Forms.RadioButton
    Friend WithEvents optUpper As System.Windows.Forms.RadioButton
    Friend WithEvents optCapFirst As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdChangeCase As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
