Partial Class frmCase
    Inherits System.Windows.Forms.Form

    Friend WithEvents LayoutControlCase As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents lcgPatientDemos As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtCaseDescription As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCasePrimaryID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpCasePrimaryIssueDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpCasePrimaryExpiration As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtCasePrimaryGroupID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCasePrimaryGroupName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcgCase As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciCaseDescription As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtCaseCoPay As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciCaseCoPay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtCasePrimaryAuth As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCasePrimaryClaimNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboCasePrimaryAcceptAssignment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkCasePrimaryAutoBill As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboCasePrimarySubscriberRelationship As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCaseBillingCategoryCode As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents dtpCasePCPDLS As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpCasePCPReferralDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciBillingCategoryCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCasePCPDLS As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCasePCPReferralDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgBillingInformation As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents dtpDateOfDeath As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboCaseEmploymentStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboCaseStudentStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciEmploymentStatus As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciStudentStatus As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDateofDeath As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dtpCaseLastVisit As DevExpress.XtraEditors.DateEdit
    Friend WithEvents udCaseMonthsTreated As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cboCaseReturnToWorkType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboCaseAccidentType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCaseAccidentState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciDateOfLastVisit As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciReturnToWorkType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAccidentType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAccidentState As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciMonthsTreated As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkCaseFamilyPlanning As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboCaseSpecialProgramCode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCaseBirthWeight As DevExpress.XtraEditors.TextEdit
End Class
