Partial Class frmTransactionCodes
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciRVU As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupWarningCode As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lciWarningCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents spinAutoRecallCount As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lciAutoRecallCount As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cpeApptBack As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents lciApptBack As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ckSendDescription As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lciSendDescription As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtNDC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNDCUnits As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboNDCUnitType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciNDC As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNDCUnits As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNDCUnitType As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgCodeOptions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgKeyFields As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents spinApptHours As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinApptMinutes As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lciApptHours As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciApptMinutes As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgApptDefaults As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgAutoRecall As DevExpress.XtraLayout.LayoutControlGroup

    Friend WithEvents lblDurationHoursAnd As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lblDurationMinutes As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents txtRevenueCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciRevenueCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtExpected As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAverageReimbursement As DevExpress.XtraEditors.TextEdit

    Friend WithEvents lciExpected As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAverageReimbursement As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents splitFeeSchedule As System.Windows.Forms.SplitContainer
    Friend WithEvents LayoutControlFeeScheduleDetails As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtFeeScheduleRevenueCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFeeScheduleCPT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFeeScheduleM1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFeeScheduleM2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFeeScheduleM3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciFeeScheduleRevenueCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFeeScheduleCPT As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFeeScheduleM1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFeeScheduleM2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFeeScheduleM3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSplitFeeSchedules As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupFeeSchedulePOS As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtFeeScheduleM4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFeeScheduleExpected As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFeeScheduleCharge As DevExpress.XtraEditors.TextEdit

    Friend WithEvents cmdFSDCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdFSDOK As DevExpress.XtraEditors.SimpleButton
End Class
