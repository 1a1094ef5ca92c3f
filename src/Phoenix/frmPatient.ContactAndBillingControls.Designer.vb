Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCasePrimaryAuth As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCasePrimaryClaimNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboCasePrimaryAcceptAssignment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkCasePrimaryAutoBill As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboCasePrimarySubscriberRelationship As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtpNewPatientDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCaseBillingCategoryCode As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents dtpCasePCPDLS As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpCasePCPReferralDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciCasePCPDLS As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCasePCPReferralDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtAlternatePhone1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAlternatePhone2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtWorkEmail As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtEmergencyContactName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmergencyContactPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmergencyContactNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpDateOfDeath As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboCaseEmploymentStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboCaseStudentStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtpLastVisit As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpCaseLastVisit As DevExpress.XtraEditors.DateEdit
    Friend WithEvents udCaseMonthsTreated As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cboCaseReturnToWorkType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboCaseAccidentType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCaseAccidentState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkCaseFamilyPlanning As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboCaseSpecialProgramCode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCaseBirthWeight As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboCaseBirthWeightUnits As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents picPatientImage As DevExpress.XtraEditors.PictureEdit

    Friend WithEvents cmdLayout As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuSaveLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoadLayout As System.Windows.Forms.ToolStripMenuItem
End Class
