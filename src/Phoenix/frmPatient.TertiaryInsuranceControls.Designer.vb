Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtCaseTertiaryClaimNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpCaseTertiaryIssueDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkCaseTertiaryAutoBill As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lcgCase1Ins3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciCaseTerID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseTerExpiration As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseTerGroupName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAuthorization2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseTerGroupID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAcceptAssignment2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseTerSubscriberRelationship As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciClaimNumber2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseTerIssueDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseTerAutoBill As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tknRace As DevExpress.XtraEditors.TokenEdit
    Friend WithEvents cboLanguage As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents flxCaseClaimDates As DataGridView
    Friend WithEvents cmdLoadPicture As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboSalutation As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtGuardian As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkInactive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lupCasePrimaryInsType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lupCaseTertiaryInsType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lupCaseSecondaryInsType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lciCaseSecType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTerInsType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupCaseMSPReason As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lciMSPReason As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboCaseResponsibleParty As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtpCasePCPDNV As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpCaseReferringDNV As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciCasePCPDNV As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseReferringDNV As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboCaseBenefitsAssignmentIndicator As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboCaseReleaseOfInformationAuthorized As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboEPSDT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tknCaseSpinalConditionCodes As DevExpress.XtraEditors.TokenEdit
    Friend WithEvents lupCasePrimaryInsurance As phxLookupEdit
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseTertiaryIns As phxLookupEdit
    Friend WithEvents SearchLookUpEdit2View As DevExpress.XtraGrid.Views.Grid.GridView

End Class
