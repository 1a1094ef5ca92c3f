<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePassword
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
	Me.txtCurrentPW = New DevExpress.XtraEditors.TextEdit()
	Me.txtNewPW = New DevExpress.XtraEditors.TextEdit()
	Me.txtConfirmPW = New DevExpress.XtraEditors.TextEdit()
	Me.lblCurrentPW = New DevExpress.XtraEditors.LabelControl()
	Me.lblNewPW = New DevExpress.XtraEditors.LabelControl()
	Me.lblConfirmNewPW = New DevExpress.XtraEditors.LabelControl()
	Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton()
	Me.cmdOK = New DevExpress.XtraEditors.SimpleButton()
	Me.lblError = New DevExpress.XtraEditors.LabelControl()
	CType(Me.txtCurrentPW.Properties, System.ComponentModel.ISupportInitialize).BeginInit
	CType(Me.txtNewPW.Properties, System.ComponentModel.ISupportInitialize).BeginInit
	CType(Me.txtConfirmPW.Properties, System.ComponentModel.ISupportInitialize).BeginInit
	Me.SuspendLayout
	'
	'txtCurrentPW
	'
	Me.txtCurrentPW.Location = New System.Drawing.Point(149, 15)
	Me.txtCurrentPW.Name = "txtCurrentPW"
	Me.txtCurrentPW.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
	Me.txtCurrentPW.Size = New System.Drawing.Size(160, 20)
	Me.txtCurrentPW.TabIndex = 1
	'
	'txtNewPW
	'
	Me.txtNewPW.Location = New System.Drawing.Point(149, 41)
	Me.txtNewPW.Name = "txtNewPW"
	Me.txtNewPW.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
	Me.txtNewPW.Size = New System.Drawing.Size(160, 20)
	Me.txtNewPW.TabIndex = 2
	'
	'txtConfirmPW
	'
	Me.txtConfirmPW.Location = New System.Drawing.Point(149, 67)
	Me.txtConfirmPW.Name = "txtConfirmPW"
	Me.txtConfirmPW.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
	Me.txtConfirmPW.Size = New System.Drawing.Size(160, 20)
	Me.txtConfirmPW.TabIndex = 3
	'
	'lblCurrentPW
	'
	Me.lblCurrentPW.Location = New System.Drawing.Point(25, 18)
	Me.lblCurrentPW.Name = "lblCurrentPW"
	Me.lblCurrentPW.Size = New System.Drawing.Size(86, 13)
	Me.lblCurrentPW.TabIndex = 4
	Me.lblCurrentPW.Text = "Current Password"
	'
	'lblNewPW
	'
	Me.lblNewPW.Location = New System.Drawing.Point(25, 44)
	Me.lblNewPW.Name = "lblNewPW"
	Me.lblNewPW.Size = New System.Drawing.Size(70, 13)
	Me.lblNewPW.TabIndex = 5
	Me.lblNewPW.Text = "New Password"
	'
	'lblConfirmNewPW
	'
	Me.lblConfirmNewPW.Location = New System.Drawing.Point(25, 70)
	Me.lblConfirmNewPW.Name = "lblConfirmNewPW"
	Me.lblConfirmNewPW.Size = New System.Drawing.Size(110, 13)
	Me.lblConfirmNewPW.TabIndex = 6
	Me.lblConfirmNewPW.Text = "Confirm New Password"
	'
	'cmdCancel
	'
	Me.cmdCancel.Location = New System.Drawing.Point(12, 128)
	Me.cmdCancel.Name = "cmdCancel"
	Me.cmdCancel.Size = New System.Drawing.Size(110, 23)
	Me.cmdCancel.TabIndex = 7
	Me.cmdCancel.Text = "&Cancel"
	'
	'cmdOK
	'
	Me.cmdOK.Location = New System.Drawing.Point(205, 128)
	Me.cmdOK.Name = "cmdOK"
	Me.cmdOK.Size = New System.Drawing.Size(104, 23)
	Me.cmdOK.TabIndex = 8
	Me.cmdOK.Text = "&OK"
	'
	'lblError
	'
	Me.lblError.Appearance.ForeColor = System.Drawing.Color.Red
	Me.lblError.Appearance.Options.UseForeColor = true
	Me.lblError.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
	Me.lblError.Location = New System.Drawing.Point(12, 105)
	Me.lblError.Name = "lblError"
	Me.lblError.Size = New System.Drawing.Size(299, 17)
	Me.lblError.TabIndex = 9
	Me.lblError.Text = "Error: "
	Me.lblError.Visible = false
	'
	'frmChangePassword
	'
	Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
	Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
	Me.ClientSize = New System.Drawing.Size(323, 163)
	Me.ControlBox = false
	Me.Controls.Add(Me.lblError)
	Me.Controls.Add(Me.cmdOK)
	Me.Controls.Add(Me.cmdCancel)
	Me.Controls.Add(Me.lblConfirmNewPW)
	Me.Controls.Add(Me.lblNewPW)
	Me.Controls.Add(Me.lblCurrentPW)
	Me.Controls.Add(Me.txtConfirmPW)
	Me.Controls.Add(Me.txtNewPW)
	Me.Controls.Add(Me.txtCurrentPW)
	Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
	Me.MaximizeBox = false
	Me.MinimizeBox = false
	Me.Name = "frmChangePassword"
	Me.ShowInTaskbar = false
	Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
	Me.Text = "Change Password"
	CType(Me.txtCurrentPW.Properties, System.ComponentModel.ISupportInitialize).EndInit
	CType(Me.txtNewPW.Properties, System.ComponentModel.ISupportInitialize).EndInit
	CType(Me.txtConfirmPW.Properties, System.ComponentModel.ISupportInitialize).EndInit
	Me.ResumeLayout(false)
	Me.PerformLayout

End Sub
    Friend WithEvents txtCurrentPW As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNewPW As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtConfirmPW As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCurrentPW As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNewPW As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblConfirmNewPW As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblError As DevExpress.XtraEditors.LabelControl
End Class
