<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRefreshAllPatients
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
        Me.prgBar = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPM = New System.Windows.Forms.Label()
        Me.lblWorkingOn = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'prgBar
        '
        Me.prgBar.Location = New System.Drawing.Point(12, 102)
        Me.prgBar.Name = "prgBar"
        Me.prgBar.Size = New System.Drawing.Size(451, 30)
        Me.prgBar.TabIndex = 0
        Me.prgBar.UseWaitCursor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(449, 35)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "This process refreshes the data in your existing TRP database with any changes ma" & _
            "de in your practice management system. Please be patient while this utility runs" & _
            "!"
        Me.Label1.UseWaitCursor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Practice Management System: "
        Me.Label2.UseWaitCursor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Working On: "
        Me.Label3.UseWaitCursor = True
        '
        'lblPM
        '
        Me.lblPM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPM.Location = New System.Drawing.Point(178, 46)
        Me.lblPM.Name = "lblPM"
        Me.lblPM.Size = New System.Drawing.Size(283, 14)
        Me.lblPM.TabIndex = 4
        Me.lblPM.UseWaitCursor = True
        '
        'lblWorkingOn
        '
        Me.lblWorkingOn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWorkingOn.Location = New System.Drawing.Point(94, 74)
        Me.lblWorkingOn.Name = "lblWorkingOn"
        Me.lblWorkingOn.Size = New System.Drawing.Size(367, 14)
        Me.lblWorkingOn.TabIndex = 5
        Me.lblWorkingOn.UseWaitCursor = True
        '
        'frmRefreshAllPatients
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 156)
        Me.Controls.Add(Me.lblWorkingOn)
        Me.Controls.Add(Me.lblPM)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.prgBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "frmRefreshAllPatients"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Refresh All Patients"
        Me.UseWaitCursor = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents prgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPM As System.Windows.Forms.Label
    Friend WithEvents lblWorkingOn As System.Windows.Forms.Label
End Class
