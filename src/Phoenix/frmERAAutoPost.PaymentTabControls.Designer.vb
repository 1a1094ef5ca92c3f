Partial Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    Friend WithEvents LayoutControlAutoPost As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents dtpPaymentDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpEntry As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ckEFT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckMarkNextInsPrinted As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cboPIP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboSIP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboTIP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboPPIP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboPSIP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboPTIP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboWO1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboWO2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboNote1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboNote2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboICB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboACB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtCheckNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gridPaymentDetails As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewPaymentDetails As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdNext As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gridERAFiles As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewERAFiles As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TabbedControlGroupAutoPost As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents lcgTabCheckDetails As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgCheckOptions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciPaymentDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEntryDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNote As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEFT As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciMarkSecondaryPrinted As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCheckNumber As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciNext As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgTabPaymentDetails As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciGridPaymentDetails As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdPost As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgTabReports As DevExpress.XtraLayout.LayoutControlGroup
End Class
