Partial Class frmReportOptions
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents cmdShowDesigner As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cboFieldName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents pnlRanges As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lciPnlRanges As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StandaloneBarDockControlRanges As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents tbrRanges As DevExpress.XtraBars.Bar
    Friend WithEvents cmdRangeUp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdRangeDown As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAddRange As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdCopyRange As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdEditRange As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdDeleteRange As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtDefaultHighValue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDefaultLowValue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ckShowInHeader As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckAllowExclude As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckIsRequired As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboMultiSelect As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ckCore As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lciCore As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents dteLow As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dteHigh As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboDefaultHigh As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboDefaultLow As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents splitViews As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gridViews As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewViews As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlViewDetails As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgViews As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtViewSQL As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdCancelView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSaveView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciViewSQL As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents StandaloneBarDockControlViews As DevExpress.XtraBars.StandaloneBarDockControl
    Friend WithEvents Bar4 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents cmdViewUp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdViewDown As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdAddView As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdDeleteView As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdEditView As DevExpress.XtraBars.BarButtonItem

End Class
