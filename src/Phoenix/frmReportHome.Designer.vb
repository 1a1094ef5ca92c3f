<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportHome
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.gridReports = New DevExpress.XtraGrid.GridControl()
        Me.viewReports = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlHome = New DevExpress.XtraLayout.LayoutControl()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcigridReports = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.gridReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlHome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlHome.SuspendLayout()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcigridReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridReports
        '
        Me.gridReports.Location = New System.Drawing.Point(12, 12)
        Me.gridReports.MainView = Me.viewReports
        Me.gridReports.Name = "gridReports"
        Me.gridReports.Size = New System.Drawing.Size(783, 737)
        Me.gridReports.TabIndex = 0
        Me.gridReports.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewReports})
        '
        'viewReports
        '
        Me.viewReports.GridControl = Me.gridReports
        Me.viewReports.Name = "viewReports"
        Me.viewReports.OptionsBehavior.ReadOnly = True
        '
        'LayoutControlHome
        '
        Me.LayoutControlHome.Controls.Add(Me.gridReports)
        Me.LayoutControlHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlHome.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlHome.Name = "LayoutControlHome"
        Me.LayoutControlHome.Root = Me.Root
        Me.LayoutControlHome.Size = New System.Drawing.Size(807, 761)
        Me.LayoutControlHome.TabIndex = 1
        Me.LayoutControlHome.Text = "LayoutControl1"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcigridReports})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(807, 761)
        Me.Root.TextVisible = False
        '
        'lcigridReports
        '
        Me.lcigridReports.Control = Me.gridReports
        Me.lcigridReports.Location = New System.Drawing.Point(0, 0)
        Me.lcigridReports.Name = "lcigridReports"
        Me.lcigridReports.Size = New System.Drawing.Size(787, 741)
        Me.lcigridReports.TextVisible = False
        '
        'frmReportHome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 761)
        Me.Controls.Add(Me.LayoutControlHome)
        Me.Name = "frmReportHome"
        Me.Text = "Select Report"
        CType(Me.gridReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlHome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlHome.ResumeLayout(False)
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcigridReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gridReports As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewReports As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlHome As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcigridReports As DevExpress.XtraLayout.LayoutControlItem
End Class
