Partial Class frmPreferences
    Inherits System.Windows.Forms.Form

    Friend WithEvents ckStatementAmericanExpress As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckStatementVisa As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtStatementCCSecurityMessage As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementTopMessage1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementTopMessage2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementTopMessage3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementBottomMessage1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementBottomMessage2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementBottomMessage3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementBottomMessage4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementBottomMessage5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ckStatementPrintAging As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckStatementPrintSummary As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtStatementAgingMessage1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementAgingMessage2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementAgingMessage3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementAgingMessage4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtStatementAgingMessage5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboStatementAgingMessageOption As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lcgPreferences As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgPatientChart As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciShowPastMedicalHistory As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciShowMedicationList As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgAutoChart As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciAutoChartBuilder As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciHighestChartNumber As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciACBExample As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAutoChartSpecs As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgDefaultEDI As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciClaimConnection As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEigConnection As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciRTEigConnection As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgReportTemplateDocs As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciDefaultInitialExam As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultDailyNote As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultProgressReport As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultAnnualReport As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultDischarge As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultExercise As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgVisitNotes As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciDataWithNoValue As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDoNotHighlightHeaders As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblGoals As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lciShortTermGoals As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciLongTermGoals As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgEligibility As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciEligibilitySpecialties As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgDefaults As DevExpress.XtraLayout.LayoutControlGroup

    Friend WithEvents lciDefaultProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgClaimFormats As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciDefaultReport1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDefaultReport2 As DevExpress.XtraLayout.LayoutControlItem
End Class
