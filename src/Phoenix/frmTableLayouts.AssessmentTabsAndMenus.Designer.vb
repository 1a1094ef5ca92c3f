Partial Class frmTableLayouts
    Inherits System.Windows.Forms.Form

    Friend WithEvents flxHome As System.Windows.Forms.DataGridView

    Friend WithEvents tabTherex As System.Windows.Forms.TabPage
    Friend WithEvents flxTherex As System.Windows.Forms.DataGridView

    Friend WithEvents tbrTherex As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAddTherex As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRemoveTherex As System.Windows.Forms.ToolStripButton

    Friend WithEvents tabPreOA As System.Windows.Forms.TabPage
    Friend WithEvents flxPreOA As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewButtonColumn2 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbrPreOA As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPreOAInsertRow As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPreOARemoveRow As System.Windows.Forms.ToolStripButton

    Friend WithEvents tabPreFA As System.Windows.Forms.TabPage
    Friend WithEvents flxPreFA As System.Windows.Forms.DataGridView

    Friend WithEvents tbrPreFA As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPreFAInsertRow As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPreFARemoveRow As System.Windows.Forms.ToolStripButton

    Friend WithEvents tabPostOA As System.Windows.Forms.TabPage
    Friend WithEvents flxPostOA As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewButtonColumn3 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewButtonColumn4 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbrPostOA As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPostOAInsertRow As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPostOARemoveRow As System.Windows.Forms.ToolStripButton

    Friend WithEvents tabPostFA As System.Windows.Forms.TabPage
    Friend WithEvents flxPostFA As System.Windows.Forms.DataGridView

    Friend WithEvents tbrPostFA As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPostFAInsertRow As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPostFARemoveRow As System.Windows.Forms.ToolStripButton
    Friend WithEvents ctxShowVisitTabs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSupportingDocs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFunctionalActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuObjectiveAssessment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGoals As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPlan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNarrative As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTodaysTreatment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreObjectiveAssessment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreFunctionalAssessment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPostObjectiveAssessment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPostFunctionalAssessment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents lblShowDesignFor As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboVisitType As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tbrBottom As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
End Class
