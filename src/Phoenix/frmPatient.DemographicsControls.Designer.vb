Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbrPatients As System.Windows.Forms.ToolStrip
    Friend WithEvents splitNav As SplitContainer
    Friend WithEvents LayoutControlPatients As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtMiddleInitial As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNickname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFirstName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLastName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcgPatientDemos As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtZip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboGender As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtpDOB As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtCaseDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCasePrimaryID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpCasePrimaryIssueDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpCasePrimaryExpiration As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtCasePrimaryGroupID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCasePrimaryGroupName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcgCase As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciCaseDescription As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtCaseCoPay As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHomePhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciCaseCoPay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtQCode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdLookup As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtMobilePhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtWorkPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtWorkExt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSSN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboEthnicity As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboMarital As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
End Class
