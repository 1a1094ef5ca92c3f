<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLookup2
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLookup2))
        Me.tmrFillDataTable = New System.Windows.Forms.Timer(Me.components)
        Me.gridControlLookup = New DevExpress.XtraGrid.GridControl()
        Me.gridViewLookup = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.tmrGo = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdOK = New System.Windows.Forms.ToolStripButton()
        CType(Me.gridControlLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridControlLookup
        '
        Me.gridControlLookup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridControlLookup.Location = New System.Drawing.Point(0, 0)
        Me.gridControlLookup.MainView = Me.gridViewLookup
        Me.gridControlLookup.Name = "gridControlLookup"
        Me.gridControlLookup.Size = New System.Drawing.Size(726, 371)
        Me.gridControlLookup.TabIndex = 134
        Me.gridControlLookup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewLookup})
        '
        'gridViewLookup
        '
        Me.gridViewLookup.GridControl = Me.gridControlLookup
        Me.gridViewLookup.Name = "gridViewLookup"
        Me.gridViewLookup.OptionsBehavior.AlignGroupSummaryInGroupRow = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewLookup.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewLookup.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewLookup.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewLookup.OptionsBehavior.AllowPartialGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewLookup.OptionsBehavior.Editable = False
        Me.gridViewLookup.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseUp
        Me.gridViewLookup.OptionsBehavior.ReadOnly = True
        Me.gridViewLookup.OptionsFind.AlwaysVisible = True
        Me.gridViewLookup.OptionsFind.Behavior = DevExpress.XtraEditors.FindPanelBehavior.Filter
        Me.gridViewLookup.OptionsFind.Condition = DevExpress.Data.Filtering.FilterCondition.Contains
        Me.gridViewLookup.OptionsHint.ShowCellHints = False
        Me.gridViewLookup.OptionsHint.ShowColumnHeaderHints = False
        Me.gridViewLookup.OptionsHint.ShowFooterHints = False
        Me.gridViewLookup.OptionsLayout.Columns.AddNewColumns = False
        Me.gridViewLookup.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridViewLookup.OptionsView.ColumnAutoWidth = False
        Me.gridViewLookup.OptionsView.ShowDetailButtons = False
        Me.gridViewLookup.OptionsView.ShowGroupPanel = False
        '
        'tmrGo
        '
        Me.tmrGo.Interval = 50
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdCancel, Me.cmdOK})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 371)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(726, 25)
        Me.ToolStrip1.TabIndex = 135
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
        'frmLookup2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 396)
        Me.Controls.Add(Me.gridControlLookup)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmLookup2"
        Me.Text = "Lookup"
        CType(Me.gridControlLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tmrFillDataTable As Timer
    Friend WithEvents gridControlLookup As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridViewLookup As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tmrGo As Timer
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents cmdCancel As ToolStripButton
    Friend WithEvents cmdOK As ToolStripButton
End Class
