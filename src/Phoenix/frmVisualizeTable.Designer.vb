<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVisualizeTable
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
        Me.flxTableData = New System.Windows.Forms.DataGridView()
        CType(Me.flxTableData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'flxTableData
        '
        Me.flxTableData.AllowUserToAddRows = False
        Me.flxTableData.AllowUserToDeleteRows = False
        Me.flxTableData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.flxTableData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxTableData.Location = New System.Drawing.Point(0, 0)
        Me.flxTableData.Name = "flxTableData"
        Me.flxTableData.ReadOnly = True
        Me.flxTableData.Size = New System.Drawing.Size(1000, 555)
        Me.flxTableData.TabIndex = 0
        '
        'frmVisualizeTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 555)
        Me.Controls.Add(Me.flxTableData)
        Me.Name = "frmVisualizeTable"
        Me.Text = "frmVisualizeTable"
        CType(Me.flxTableData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents flxTableData As DataGridView
End Class
