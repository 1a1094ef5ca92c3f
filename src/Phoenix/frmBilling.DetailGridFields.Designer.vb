Partial Class frmBilling
    Inherits System.Windows.Forms.Form

    Friend WithEvents colDateFromLookup As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colDateTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateToLookup As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents flyDX As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl1 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tknDxCodes As DevExpress.XtraEditors.TokenEdit
    Friend WithEvents lciDxCodes As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceBottom As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents gridDetails As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewDetails As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BehaviorDragDropRows As DevExpress.Utils.Behaviors.BehaviorManager
    Friend WithEvents DragDropEvents1 As DevExpress.Utils.DragDrop.DragDropEvents
    Friend WithEvents ckMoreDetails As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents PopupMenuDetailGrid As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdDetailGridOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barHeaderShowColumns As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents ckColumnsSwitchNew As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ckColumnsSwitchAll As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ckColumnsCharge As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents ckColumnsPayment As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents barlblPaymentRows As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents ckHidePayments As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarDockControl19 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDetailGridRightClick As DevExpress.XtraBars.BarManager
    Friend WithEvents BarDockControl17 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl18 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl20 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents XtraScrollableControlDetailGrid As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents BarHeaderRows As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents barcmdAddNewRow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barcmdDeleteRow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarHeaderItem1 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents BarHeaderItem2 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents barcmdDeleteCustomColumns As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lupProvider As Phoenix.phxLookupEdit
    Friend WithEvents lciProvider As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupDetailProvider As Phoenix.phxLookupEdit
    Friend WithEvents lciDetailProvider As DevExpress.XtraLayout.LayoutControlItem
End Class
