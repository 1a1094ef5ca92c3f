<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiagnosisCodes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDiagnosisCodes))
        Me.GridDx = New DevExpress.XtraGrid.GridControl()
        Me.viewDX = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.tbrPatients = New System.Windows.Forms.ToolStrip()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdSearchNIH = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.tmrLoad = New System.Windows.Forms.Timer(Me.components)
        Me.splitSearchNIH = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LayoutControlNIHSearch = New DevExpress.XtraLayout.LayoutControl()
        Me.cmdAddToPhx = New DevExpress.XtraEditors.SimpleButton()
        Me.gridResults = New DevExpress.XtraGrid.GridControl()
        Me.viewResults = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cmdSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.txtSearchTerm = New DevExpress.XtraEditors.TextEdit()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgExternalSearch = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSearchTerm = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.GridDx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewDX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbrPatients.SuspendLayout()
        CType(Me.splitSearchNIH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitSearchNIH.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitSearchNIH.Panel1.SuspendLayout()
        CType(Me.splitSearchNIH.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitSearchNIH.Panel2.SuspendLayout()
        Me.splitSearchNIH.SuspendLayout()
        CType(Me.LayoutControlNIHSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlNIHSearch.SuspendLayout()
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearchTerm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgExternalSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSearchTerm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridDx
        '
        Me.GridDx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDx.Location = New System.Drawing.Point(0, 0)
        Me.GridDx.MainView = Me.viewDX
        Me.GridDx.Name = "GridDx"
        Me.GridDx.Size = New System.Drawing.Size(1029, 729)
        Me.GridDx.TabIndex = 0
        Me.GridDx.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewDX})
        '
        'viewDX
        '
        Me.viewDX.GridControl = Me.GridDx
        Me.viewDX.Name = "viewDX"
        Me.viewDX.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewDX.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewDX.OptionsFind.AlwaysVisible = True
        Me.viewDX.OptionsView.ShowGroupPanel = False
        '
        'tbrPatients
        '
        Me.tbrPatients.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdSearchNIH, Me.cmdDelete, Me.cmdAdd})
        Me.tbrPatients.Location = New System.Drawing.Point(0, 0)
        Me.tbrPatients.Name = "tbrPatients"
        Me.tbrPatients.Size = New System.Drawing.Size(1029, 25)
        Me.tbrPatients.TabIndex = 2
        Me.tbrPatients.Text = "ToolStrip1"
        '
        'cmdSave
        '
        Me.cmdSave.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdSave.Text = "Save"
        '
        'cmdSearchNIH
        '
        Me.cmdSearchNIH.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSearchNIH.Image = My.Resources.Resources.lookup
        Me.cmdSearchNIH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSearchNIH.Name = "cmdSearchNIH"
        Me.cmdSearchNIH.Size = New System.Drawing.Size(63, 22)
        Me.cmdSearchNIH.Text = "Import"
        '
        'cmdDelete
        '
        Me.cmdDelete.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdDelete.Image = My.Resources.Resources.delete
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(60, 22)
        Me.cmdDelete.Text = "Delete"
        '
        'cmdAdd
        '
        Me.cmdAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAdd.Image = My.Resources.Resources.add
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(49, 22)
        Me.cmdAdd.Text = "Add"
        '
        'tmrLoad
        '
        Me.tmrLoad.Interval = 5
        '
        'splitSearchNIH
        '
        Me.splitSearchNIH.Collapsed = True
        Me.splitSearchNIH.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
        Me.splitSearchNIH.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitSearchNIH.Horizontal = False
        Me.splitSearchNIH.Location = New System.Drawing.Point(0, 25)
        Me.splitSearchNIH.Name = "splitSearchNIH"
        '
        'splitSearchNIH.Panel1
        '
        Me.splitSearchNIH.Panel1.Controls.Add(Me.LayoutControlNIHSearch)
        Me.splitSearchNIH.Panel1.Text = "Panel1"
        '
        'splitSearchNIH.Panel2
        '
        Me.splitSearchNIH.Panel2.Controls.Add(Me.GridDx)
        Me.splitSearchNIH.Panel2.Text = "Panel2"
        Me.splitSearchNIH.Size = New System.Drawing.Size(1029, 735)
        Me.splitSearchNIH.SplitterPosition = 372
        Me.splitSearchNIH.TabIndex = 3
        '
        'LayoutControlNIHSearch
        '
        Me.LayoutControlNIHSearch.Controls.Add(Me.cmdAddToPhx)
        Me.LayoutControlNIHSearch.Controls.Add(Me.gridResults)
        Me.LayoutControlNIHSearch.Controls.Add(Me.cmdSearch)
        Me.LayoutControlNIHSearch.Controls.Add(Me.txtSearchTerm)
        Me.LayoutControlNIHSearch.Controls.Add(Me.cmdClose)
        Me.LayoutControlNIHSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlNIHSearch.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlNIHSearch.Name = "LayoutControlNIHSearch"
        Me.LayoutControlNIHSearch.Root = Me.Root
        Me.LayoutControlNIHSearch.Size = New System.Drawing.Size(0, 0)
        Me.LayoutControlNIHSearch.TabIndex = 0
        Me.LayoutControlNIHSearch.Text = "LayoutControl1"
        '
        'cmdAddToPhx
        '
        Me.cmdAddToPhx.Location = New System.Drawing.Point(63, 94)
        Me.cmdAddToPhx.Name = "cmdAddToPhx"
        Me.cmdAddToPhx.Size = New System.Drawing.Size(180, 22)
        Me.cmdAddToPhx.StyleController = Me.LayoutControlNIHSearch
        Me.cmdAddToPhx.TabIndex = 8
        Me.cmdAddToPhx.Text = "Import Selected Code(s) to Practice"
        '
        'gridResults
        '
        Me.gridResults.Location = New System.Drawing.Point(24, 70)
        Me.gridResults.MainView = Me.viewResults
        Me.gridResults.Name = "gridResults"
        Me.gridResults.Size = New System.Drawing.Size(219, 20)
        Me.gridResults.TabIndex = 7
        Me.gridResults.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewResults})
        '
        'viewResults
        '
        Me.viewResults.GridControl = Me.gridResults
        Me.viewResults.Name = "viewResults"
        Me.viewResults.OptionsSelection.CheckBoxSelectorColumnWidth = 50
        Me.viewResults.OptionsSelection.MultiSelect = True
        Me.viewResults.OptionsSelection.ShowCheckBoxSelectorInColumnHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.viewResults.OptionsView.ShowGroupPanel = False
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(201, 44)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(42, 22)
        Me.cmdSearch.StyleController = Me.LayoutControlNIHSearch
        Me.cmdSearch.TabIndex = 6
        Me.cmdSearch.Text = "Search"
        '
        'txtSearchTerm
        '
        Me.txtSearchTerm.EditValue = ""
        Me.txtSearchTerm.Location = New System.Drawing.Point(117, 44)
        Me.txtSearchTerm.Name = "txtSearchTerm"
        Me.txtSearchTerm.Size = New System.Drawing.Size(80, 20)
        Me.txtSearchTerm.StyleController = Me.LayoutControlNIHSearch
        Me.txtSearchTerm.TabIndex = 4
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(24, 94)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(35, 22)
        Me.cmdClose.StyleController = Me.LayoutControlNIHSearch
        Me.cmdClose.TabIndex = 9
        Me.cmdClose.Text = "Close"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgExternalSearch})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(267, 140)
        Me.Root.TextVisible = False
        '
        'lcgExternalSearch
        '
        Me.lcgExternalSearch.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSearchTerm, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem4, Me.LayoutControlItem3})
        Me.lcgExternalSearch.Location = New System.Drawing.Point(0, 0)
        Me.lcgExternalSearch.Name = "lcgExternalSearch"
        Me.lcgExternalSearch.Size = New System.Drawing.Size(247, 120)
        Me.lcgExternalSearch.Text = "Search and Import Diagnosis Codes from National IH"
        '
        'lciSearchTerm
        '
        Me.lciSearchTerm.Control = Me.txtSearchTerm
        Me.lciSearchTerm.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSearchTerm.CustomizationFormText = "Enter Search Term"
        Me.lciSearchTerm.Location = New System.Drawing.Point(0, 0)
        Me.lciSearchTerm.Name = "lciSearchTerm"
        Me.lciSearchTerm.Size = New System.Drawing.Size(177, 26)
        Me.lciSearchTerm.Text = "Enter Search Term"
        Me.lciSearchTerm.TextSize = New System.Drawing.Size(89, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cmdSearch
        Me.LayoutControlItem1.Location = New System.Drawing.Point(177, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(46, 26)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.gridResults
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(223, 24)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.cmdClose
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 50)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(39, 26)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cmdAddToPhx
        Me.LayoutControlItem3.Location = New System.Drawing.Point(39, 50)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(184, 26)
        Me.LayoutControlItem3.TextVisible = False
        '
        'frmDiagnosisCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1029, 760)
        Me.Controls.Add(Me.splitSearchNIH)
        Me.Controls.Add(Me.tbrPatients)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmDiagnosisCodes"
        Me.Text = "Diagnosis Codes"
        CType(Me.GridDx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewDX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbrPatients.ResumeLayout(False)
        Me.tbrPatients.PerformLayout()
        CType(Me.splitSearchNIH.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitSearchNIH.Panel1.ResumeLayout(False)
        CType(Me.splitSearchNIH.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitSearchNIH.Panel2.ResumeLayout(False)
        CType(Me.splitSearchNIH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitSearchNIH.ResumeLayout(False)
        CType(Me.LayoutControlNIHSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlNIHSearch.ResumeLayout(False)
        CType(Me.gridResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearchTerm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgExternalSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSearchTerm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridDx As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewDX As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents tbrPatients As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrLoad As Timer
    Friend WithEvents cmdSearchNIH As ToolStripButton
    Friend WithEvents splitSearchNIH As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LayoutControlNIHSearch As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtSearchTerm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciSearchTerm As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridResults As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewResults As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdAddToPhx As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgExternalSearch As DevExpress.XtraLayout.LayoutControlGroup
End Class
