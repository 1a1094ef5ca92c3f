Partial Class frmCase
    Inherits System.Windows.Forms.Form
#Region "Form Designer (DON'T CHANGE)"

    Friend WithEvents txtUnitCount As System.Windows.Forms.TextBox
    Friend WithEvents txtTimedTreatments As System.Windows.Forms.TextBox
    Friend WithEvents txtTreatments As System.Windows.Forms.TextBox
    Friend WithEvents lblTimedTreatments As System.Windows.Forms.Label
    Friend WithEvents lblTreatments As System.Windows.Forms.Label
    Friend WithEvents txtFirstNote As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFirstVisit As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblFirstReport As System.Windows.Forms.Label
    Friend WithEvents lblFirstVisit As System.Windows.Forms.Label
    Friend WithEvents txtLastNote As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtLastVisitDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtNoteCount As System.Windows.Forms.TextBox
    Friend WithEvents txtVisitCount As System.Windows.Forms.TextBox
    Friend WithEvents lblLastReport As System.Windows.Forms.Label
    Friend WithEvents lblLastVisit As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lblVisits As System.Windows.Forms.Label
    Friend WithEvents lcgVisitHx As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciVisitGrid As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciVisitToolbar As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciVisitTotals As DevExpress.XtraLayout.LayoutControlItem

    Friend WithEvents txtCaseSurgicalProcedure As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpCaseSurgeryDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciCaseSurgicalProcedure As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseSurgeryDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tmrGo As System.Windows.Forms.Timer
    Friend WithEvents txtCaseSecondaryID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpCaseSecondaryExpiration As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtCaseSecondaryGroupName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCaseSecondaryAuth As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCaseSecondaryGroupID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboCaseSecondaryAcceptAssignment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboCaseSecondarySubscriberRelationship As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCaseSecondaryClaimNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpCaseSecondaryIssueDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkCaseSecondaryAutoBill As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtCaseTertiaryID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpCaseTertiaryExpiration As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtCaseTertiaryGroupName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCaseTertiaryAuth As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCaseTertiaryGroupID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboCaseTertiaryAcceptAssignment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboCaseTertiarySubscriberRelationship As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCaseTertiaryClaimNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpCaseTertiaryIssueDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkCaseTertiaryAutoBill As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lciCaseTerID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseTerGroupID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseTerAutoBill As DevExpress.XtraLayout.LayoutControlItem
#End Region
End Class
