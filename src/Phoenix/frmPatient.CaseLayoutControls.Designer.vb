Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Partial Class frmPatient
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
  Friend WithEvents colWarningOnNote As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents colWarningCase As System.Windows.Forms.DataGridViewComboBoxColumn
  Friend WithEvents colWarningExpires As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents colWarningExpiresLookup As System.Windows.Forms.DataGridViewButtonColumn
  Friend WithEvents colWarningChanged As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents lupPatCat2 As Phoenix.phxLookupEdit
  Friend WithEvents GridView10 As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents lupPatCat1 As Phoenix.phxLookupEdit
  Friend WithEvents GridView9 As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents lupArStatusCode As Phoenix.phxLookupEdit
  Friend WithEvents GridView11 As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents DxValidationProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
  Friend WithEvents lupRPEmployer As Phoenix.phxLookupEdit
  Friend WithEvents GridView12 As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents lupCaseQCode As Phoenix.phxLookupEdit
  Friend WithEvents lciCaseSelection As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents txtCaseQCode As DevExpress.XtraEditors.TextEdit
  Friend WithEvents lciCaseQuickCode As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents txtCasePrimaryInsuranceName As DevExpress.XtraEditors.TextEdit
  Friend WithEvents TabbedGroupInsurance As DevExpress.XtraLayout.TabbedControlGroup
  Friend WithEvents lcgCase1Ins1 As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents lciCasePrimaryID As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePrimaryExpiration As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePrimaryGroupName As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePrimaryIssueDate As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciAuthorization As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePrimaryGroupID As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciPrimaryInsuranceType As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCaseSubscriberRelationship As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePriSubscriberPatient As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePrimaryIns As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePriSubscriberIs As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePrimaryPlan As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciClaimNumber As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePrimaryAutoBill As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciAcceptAssignment As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePriSubscriberGuarantor As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCasePrimaryInsuranceName As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents txtCaseSecondaryInsuranceName As DevExpress.XtraEditors.TextEdit
  Friend WithEvents lciCaseSecondaryInsuranceName As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents txtCaseTertiaryInsName As DevExpress.XtraEditors.TextEdit
  Friend WithEvents lciCaseTertiaryInsuranceName As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents dtpCaseExpirationDate As DevExpress.XtraEditors.DateEdit
  Friend WithEvents lciCaseExpirationDate As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lcgDxCodes As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents lcgAuthorizations As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents lcgEligibility As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents lciEligibility As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lcgCaseDates As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents lciCaseClaimDates As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lcgAssociations As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents lciAttorney As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciReferringProvider As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciSupervisingProvider As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciPCP As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciOperatingProvider As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciPurchasedSvcProvider As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciOrderingProvider As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciCaseEmployer As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents lciDefaultProvider As DevExpress.XtraLayout.LayoutControlItem
#End Region

End Class
