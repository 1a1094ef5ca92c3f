<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBillflash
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
        Me.flx1 = New System.Windows.Forms.DataGridView()
        Me.flx2 = New System.Windows.Forms.DataGridView()
        CType(Me.flx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flx2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'flx1
        '
        Me.flx1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flx1.Location = New System.Drawing.Point(12, 64)
        Me.flx1.Name = "flx1"
        Me.flx1.Size = New System.Drawing.Size(857, 294)
        Me.flx1.TabIndex = 0
        '
        'flx2
        '
        Me.flx2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flx2.Location = New System.Drawing.Point(12, 393)
        Me.flx2.Name = "flx2"
        Me.flx2.Size = New System.Drawing.Size(857, 453)
        Me.flx2.TabIndex = 1
        '
        'frmBillflash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 858)
        Me.Controls.Add(Me.flx2)
        Me.Controls.Add(Me.flx1)
        Me.Name = "frmBillflash"
        Me.Text = "frmBillflash"
        CType(Me.flx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flx2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents flx1 As System.Windows.Forms.DataGridView
    Friend WithEvents flx2 As System.Windows.Forms.DataGridView
End Class
