Partial Class frmCase
    Inherits System.Windows.Forms.Form

    Friend WithEvents flxCaseClaimDates As System.Windows.Forms.DataGridView
    Friend WithEvents txtGuardian As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciGuardian As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupCasePrimaryInsType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lupCaseTertiaryInsType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lupCaseSecondaryInsType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lciTerInsType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupCaseMSPReason As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cboCaseResponsibleParty As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciCaseResponsibleParty As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dtpCasePCPDNV As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpCaseReferringDNV As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lciCasePCPDNV As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseReferringDNV As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboCaseBenefitsAssignmentIndicator As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboCaseReleaseOfInformationAuthorized As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboEPSDT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciCaseBenefitsAssignment As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseReleaseOfInformationAuthorized As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEPSDT As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tknCaseSpinalConditionCodes As DevExpress.XtraEditors.TokenEdit
    Friend WithEvents lciCaseConditionCodes As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupCasePrimaryInsurance As phxLookupEdit
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseTertiaryIns As phxLookupEdit
    Friend WithEvents SearchLookUpEdit2View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseSecondaryIns As phxLookupEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciCaseTertiaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupCaseEmployer As phxLookupEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseReferringProvider As phxLookupEdit
    Friend WithEvents SearchLookUpEdit8View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseAttorney As phxLookupEdit
    Friend WithEvents SearchLookUpEdit7View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseSupervisingProvider As phxLookupEdit
    Friend WithEvents SearchLookUpEdit6View As DevExpress.XtraGrid.Views.Grid.GridView
End Class
