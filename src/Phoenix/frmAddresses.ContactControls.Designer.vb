Partial Class frmAddresses
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbrAddresses As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtQCode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdLayout As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuCustomizeLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoadLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdLookup As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents LayoutControlAddresses As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExtension As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtZip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMiddleName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFirstName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLastName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFullName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciFullTitle As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciLastName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents licFirstName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents licMiddleName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExtension As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFax As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents flxIDExceptions As System.Windows.Forms.DataGridView
    Friend WithEvents txtWorkEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHomeEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMobile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciMobile As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciHomeEmail As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWorkEmail As DevExpress.XtraLayout.LayoutControlItem
End Class
