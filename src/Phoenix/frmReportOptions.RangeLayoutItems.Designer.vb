Imports DevExpress.XtraLayout

Partial Class frmReportOptions
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lciRangeCalculation As LayoutControlItem
    Friend WithEvents lciTableName As LayoutControlItem
    Friend WithEvents lciCboFieldName As LayoutControlItem
    Friend WithEvents lciLeftVariable As LayoutControlItem
    Friend WithEvents lciRightVariable As LayoutControlItem
    Friend WithEvents lciFormula As LayoutControlItem
    Friend WithEvents lcgRangeOptions As LayoutControlGroup
    Friend WithEvents lciMultiSelect As LayoutControlItem
    Friend WithEvents lciShowInHeader As LayoutControlItem
    Friend WithEvents lciIsRequired As LayoutControlItem
    Friend WithEvents lciAllowExclude As LayoutControlItem
End Class
