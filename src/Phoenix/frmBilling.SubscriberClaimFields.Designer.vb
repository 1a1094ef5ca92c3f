Partial Class frmBilling
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtTertiaryGroupID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTertiaryClaimNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ckPrimaryAutoReady As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboPrimarySubscriberRelationship As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboPrimaryAcceptAssignment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboPrimarySubscriberIs As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboSecondaryAcceptAssignment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboSecondarySubscriberRelationship As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboSecondarySubscriberIs As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkCaseSecAutoBill As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboTertiaryAcceptAssignment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboTertiarySubscriberRelationship As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboTertiarySubscriberIs As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkCaseTerAutoBill As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents flxClaimDates As System.Windows.Forms.DataGridView
    Friend WithEvents cboReturnToWorkType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents udMonthsTreated As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtBirthWeight As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboBirthWeightUnits As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkFamilyPlanning As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboStudentStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboAccidentType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtAccidentState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboSpecialProgramCode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboBenefitsAssignmentIndicator As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboReleaseOfInformationAuthorized As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboEPSDT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboEmploymentStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents tknSpinalConditionCodes As DevExpress.XtraEditors.TokenEdit
    Friend WithEvents txtPrimaryCCN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboPrimaryClaimFrequency As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ckSecondaryAutoReady As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtSecondaryCCN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboSecondaryClaimFrequency As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtTertiaryCCN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboTertiaryClaimFrequency As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ckTertiaryAutoReady As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdReadyPrimary As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdReadySecondary As DevExpress.XtraEditors.SimpleButton
End Class
