Partial Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    Friend WithEvents ckAgree As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lciCKAgree As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdBack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents pnlCheckImage As System.Windows.Forms.Panel
    Friend WithEvents lciCheckPanel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblPayerName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPayToNameAndAddressIs As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPayerIs As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPayToTheOrderOf As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCheckAmount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCheckDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCheckNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPostAmountIs As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCheckAmountIs As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCheckDateIs As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCheckNumberIs As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPostAmount As DevExpress.XtraEditors.LabelControl

    Friend WithEvents lcgCheckDetails As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton

    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem

    Friend WithEvents cboUserCode As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblPayerID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ProgressBarLoadingERA As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lciProgressBar As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdExcel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdPrintEOB As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblSomeAdjCodesMissing As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lciSomeReasonCodesMissing As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblWorkingOn As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lblItemsUnableToPost As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem

    Friend WithEvents ToolTipColorReason As DevExpress.Utils.ToolTipController
    Friend WithEvents GridPostHistory As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewPostHistory As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdChooseAnERA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents cmdUnpostERAs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents repoMatchBillLink As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents FlyoutPanelMatchBilling As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControlMatchBilling As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents cmdCancelFindBilling As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOKFindBilling As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gridMatchBills As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewMatchBills As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlFindMatch As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents lcgMatchBillingMain As DevExpress.XtraLayout.LayoutControlGroup
End Class
