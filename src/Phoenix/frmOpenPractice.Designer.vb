<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpenPractice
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
        Me.gridPractices = New DevExpress.XtraGrid.GridControl()
        Me.viewPractices = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cmdOpen = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdUpgrade = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.gridPractices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewPractices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridPractices
        '
        Me.gridPractices.Location = New System.Drawing.Point(30, 24)
        Me.gridPractices.MainView = Me.viewPractices
        Me.gridPractices.Name = "gridPractices"
        Me.gridPractices.Size = New System.Drawing.Size(638, 309)
        Me.gridPractices.TabIndex = 0
        Me.gridPractices.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewPractices})
        '
        'viewPractices
        '
        Me.viewPractices.Appearance.Empty.BackColor = System.Drawing.Color.GhostWhite
        Me.viewPractices.Appearance.Empty.Options.UseBackColor = True
        Me.viewPractices.Appearance.HeaderPanel.BackColor = System.Drawing.Color.AliceBlue
        Me.viewPractices.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.viewPractices.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.viewPractices.GridControl = Me.gridPractices
        Me.viewPractices.Name = "viewPractices"
        Me.viewPractices.OptionsBehavior.Editable = False
        Me.viewPractices.OptionsBehavior.ReadOnly = True
        Me.viewPractices.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewPractices.OptionsView.ShowGroupPanel = False
        '
        'cmdOpen
        '
        Me.cmdOpen.Location = New System.Drawing.Point(674, 24)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(159, 22)
        Me.cmdOpen.TabIndex = 4
        Me.cmdOpen.Text = "Open"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(674, 290)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(159, 22)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdUpgrade
        '
        Me.cmdUpgrade.Location = New System.Drawing.Point(674, 87)
        Me.cmdUpgrade.Name = "cmdUpgrade"
        Me.cmdUpgrade.Size = New System.Drawing.Size(159, 26)
        Me.cmdUpgrade.TabIndex = 6
        Me.cmdUpgrade.Text = "Upgrade Legacy Databases"
        '
        'frmOpenPractice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(845, 341)
        Me.Controls.Add(Me.cmdUpgrade)
        Me.Controls.Add(Me.gridPractices)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOpenPractice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Open Practice"
        CType(Me.gridPractices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewPractices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gridPractices As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewPractices As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdUpgrade As DevExpress.XtraEditors.SimpleButton

End Class
