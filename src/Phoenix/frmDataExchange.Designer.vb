<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataExchange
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
        Me.gbHL7 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtHL7Inbound = New System.Windows.Forms.TextBox()
        Me.gbNative = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboPractices = New System.Windows.Forms.ComboBox()
        Me.cboPMSystem = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.cboOption = New System.Windows.Forms.ComboBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtHL7Outbound = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.gbHL7.SuspendLayout()
        Me.gbNative.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbHL7
        '
        Me.gbHL7.Controls.Add(Me.Button3)
        Me.gbHL7.Controls.Add(Me.Label1)
        Me.gbHL7.Controls.Add(Me.txtHL7Outbound)
        Me.gbHL7.Controls.Add(Me.Label4)
        Me.gbHL7.Controls.Add(Me.Button1)
        Me.gbHL7.Controls.Add(Me.txtHL7Inbound)
        Me.gbHL7.Location = New System.Drawing.Point(-1333, 64)
        Me.gbHL7.Name = "gbHL7"
        Me.gbHL7.Size = New System.Drawing.Size(391, 193)
        Me.gbHL7.TabIndex = 3
        Me.gbHL7.TabStop = False
        Me.gbHL7.Text = "HL7 Options"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(352, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "My Practice Management System Leaves HL7 files in the following folder:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(351, 44)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 19)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtHL7Inbound
        '
        Me.txtHL7Inbound.Location = New System.Drawing.Point(43, 44)
        Me.txtHL7Inbound.Name = "txtHL7Inbound"
        Me.txtHL7Inbound.Size = New System.Drawing.Size(307, 20)
        Me.txtHL7Inbound.TabIndex = 14
        '
        'gbNative
        '
        Me.gbNative.Controls.Add(Me.CheckBox2)
        Me.gbNative.Controls.Add(Me.CheckBox1)
        Me.gbNative.Controls.Add(Me.TextBox1)
        Me.gbNative.Controls.Add(Me.Button2)
        Me.gbNative.Controls.Add(Me.Label12)
        Me.gbNative.Controls.Add(Me.TextBox6)
        Me.gbNative.Controls.Add(Me.Label11)
        Me.gbNative.Controls.Add(Me.TextBox5)
        Me.gbNative.Controls.Add(Me.Label10)
        Me.gbNative.Controls.Add(Me.Label9)
        Me.gbNative.Controls.Add(Me.cboPMSystem)
        Me.gbNative.Controls.Add(Me.Label8)
        Me.gbNative.Controls.Add(Me.cboPractices)
        Me.gbNative.Location = New System.Drawing.Point(31, 64)
        Me.gbNative.Name = "gbNative"
        Me.gbNative.Size = New System.Drawing.Size(391, 193)
        Me.gbNative.TabIndex = 8
        Me.gbNative.TabStop = False
        Me.gbNative.Text = "Native Database Options"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Practice"
        '
        'cboPractices
        '
        Me.cboPractices.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPractices.FormattingEnabled = True
        Me.cboPractices.Location = New System.Drawing.Point(160, 118)
        Me.cboPractices.Name = "cboPractices"
        Me.cboPractices.Size = New System.Drawing.Size(207, 21)
        Me.cboPractices.TabIndex = 14
        '
        'cboPMSystem
        '
        Me.cboPMSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPMSystem.FormattingEnabled = True
        Me.cboPMSystem.Location = New System.Drawing.Point(160, 19)
        Me.cboPMSystem.Name = "cboPMSystem"
        Me.cboPMSystem.Size = New System.Drawing.Size(207, 21)
        Me.cboPMSystem.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(148, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Practice Management System"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Database Instance Name"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(160, 46)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(179, 20)
        Me.TextBox5.TabIndex = 19
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(160, 69)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(91, 20)
        Me.TextBox6.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Database User Name"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Database Password"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(338, 46)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 20)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(160, 93)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(91, 20)
        Me.TextBox1.TabIndex = 24
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(160, 147)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(123, 17)
        Me.CheckBox1.TabIndex = 25
        Me.CheckBox1.Text = "Update Patient Data"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(160, 168)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(158, 17)
        Me.CheckBox2.TabIndex = 26
        Me.CheckBox2.Text = "Use this program's schedule"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'cboOption
        '
        Me.cboOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOption.FormattingEnabled = True
        Me.cboOption.Items.AddRange(New Object() {"Do Not Interface with any Practice Management Systems", "Use Native Database Access", "Use HL7 Interface"})
        Me.cboOption.Location = New System.Drawing.Point(31, 25)
        Me.cboOption.Name = "cboOption"
        Me.cboOption.Size = New System.Drawing.Size(391, 21)
        Me.cboOption.TabIndex = 9
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(322, 265)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(100, 24)
        Me.OK_Button.TabIndex = 11
        Me.OK_Button.Text = "&OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(31, 265)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(100, 24)
        Me.Cancel_Button.TabIndex = 12
        Me.Cancel_Button.Text = "&Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Leave HL7 Files in the following folder (outbound)"
        '
        'txtHL7Outbound
        '
        Me.txtHL7Outbound.Location = New System.Drawing.Point(42, 96)
        Me.txtHL7Outbound.Name = "txtHL7Outbound"
        Me.txtHL7Outbound.Size = New System.Drawing.Size(307, 20)
        Me.txtHL7Outbound.TabIndex = 17
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(351, 97)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(28, 19)
        Me.Button3.TabIndex = 19
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'frmDataExchange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 301)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.cboOption)
        Me.Controls.Add(Me.gbNative)
        Me.Controls.Add(Me.gbHL7)
        Me.Name = "frmDataExchange"
        Me.Text = "Data Exchange"
        Me.gbHL7.ResumeLayout(False)
        Me.gbHL7.PerformLayout()
        Me.gbNative.ResumeLayout(False)
        Me.gbNative.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbHL7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtHL7Inbound As System.Windows.Forms.TextBox
    Friend WithEvents gbNative As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboPMSystem As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboPractices As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboOption As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtHL7Outbound As System.Windows.Forms.TextBox
End Class
