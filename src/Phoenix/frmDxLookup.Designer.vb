<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDxLookup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDxLookup))
        Me.tmrFillDataTable = New System.Windows.Forms.Timer(Me.components)
        Me.gridControlDx = New DevExpress.XtraGrid.GridControl()
        Me.gridViewDx = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.tmrGo = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdOK = New System.Windows.Forms.ToolStripButton()
        CType(Me.gridControlDx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewDx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridControlDx
        '
        Me.gridControlDx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridControlDx.Location = New System.Drawing.Point(0, 0)
        Me.gridControlDx.MainView = Me.gridViewDx
        Me.gridControlDx.Name = "gridControlDx"
        Me.gridControlDx.Size = New System.Drawing.Size(629, 390)
        Me.gridControlDx.TabIndex = 132
        Me.gridControlDx.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewDx})
        '
        'gridViewDx
        '
        Me.gridViewDx.GridControl = Me.gridControlDx
        Me.gridViewDx.Name = "gridViewDx"
        Me.gridViewDx.OptionsBehavior.AlignGroupSummaryInGroupRow = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewDx.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewDx.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewDx.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewDx.OptionsBehavior.AllowPartialGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewDx.OptionsBehavior.Editable = False
        Me.gridViewDx.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseUp
        Me.gridViewDx.OptionsBehavior.ReadOnly = True
        Me.gridViewDx.OptionsFind.AlwaysVisible = True
        Me.gridViewDx.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
        Me.gridViewDx.OptionsFind.Condition = DevExpress.Data.Filtering.FilterCondition.Contains
        Me.gridViewDx.OptionsHint.ShowCellHints = False
        Me.gridViewDx.OptionsHint.ShowColumnHeaderHints = False
        Me.gridViewDx.OptionsHint.ShowFooterHints = False
        Me.gridViewDx.OptionsLayout.Columns.AddNewColumns = False
        Me.gridViewDx.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridViewDx.OptionsView.ColumnAutoWidth = False
        Me.gridViewDx.OptionsView.ShowDetailButtons = False
        Me.gridViewDx.OptionsView.ShowGroupPanel = False
        '
        'tmrGo
        '
        Me.tmrGo.Interval = 50
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdOK})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 390)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(629, 25)
        Me.ToolStrip1.TabIndex = 133
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = False
        Me.cmdCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 22)
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdOK.AutoSize = False
        Me.cmdOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(99, 22)
        Me.cmdOK.Text = "&OK"
        '
        'frmDxLookup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 415)
        Me.Controls.Add(Me.gridControlDx)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDxLookup"
        Me.Text = "Diagnosis Code Lookup"
        CType(Me.gridControlDx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewDx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tmrFillDataTable As Timer
    Friend WithEvents gridControlDx As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridViewDx As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tmrGo As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents cmdCancel As ToolStripButton
    Friend WithEvents cmdOK As ToolStripButton
End Class
