Partial Class frmBilling
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl

    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl

    Friend WithEvents popupForTransmit As DevExpress.XtraBars.PopupControlContainer

    Friend WithEvents cboPrimaryStatus As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents lciPrimaryStatus As DevExpress.XtraLayout.LayoutControlItem

    Friend WithEvents cboSecondaryStatus As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents cboTertiaryStatus As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents lciSecondaryStatus As DevExpress.XtraLayout.LayoutControlItem

    Friend WithEvents lciTertiaryStatus As DevExpress.XtraLayout.LayoutControlItem

    Friend WithEvents lblStatus As DevExpress.XtraLayout.SimpleLabelItem

    Friend WithEvents txtPrimaryID As DevExpress.XtraEditors.TextEdit

    Friend WithEvents dtpPrimaryExpiration As DevExpress.XtraEditors.DateEdit

    Friend WithEvents txtPrimaryGroupName As DevExpress.XtraEditors.TextEdit

    Friend WithEvents dtpPrimaryIssueDate As DevExpress.XtraEditors.DateEdit

    Friend WithEvents txtPrimaryAuth As DevExpress.XtraEditors.ButtonEdit

    Friend WithEvents txtPrimaryClaimNumber As DevExpress.XtraEditors.TextEdit

    Friend WithEvents txtPrimaryGroupID As DevExpress.XtraEditors.TextEdit

    Friend WithEvents lupPrimaryInsType As Phoenix.phxLookupEdit

    Friend WithEvents txtSecondaryID As DevExpress.XtraEditors.TextEdit

    Friend WithEvents dtpSecondaryExpiration As DevExpress.XtraEditors.DateEdit

    Friend WithEvents txtSecondaryGroupName As DevExpress.XtraEditors.TextEdit

    Friend WithEvents txtSecondaryAuth As DevExpress.XtraEditors.ButtonEdit

    Friend WithEvents txtSecondaryGroupID As DevExpress.XtraEditors.TextEdit

    Friend WithEvents txtSecondaryClaimNumber As DevExpress.XtraEditors.TextEdit

    Friend WithEvents dtpSecondaryIssueDate As DevExpress.XtraEditors.DateEdit

    Friend WithEvents lupMSPReason As Phoenix.phxLookupEdit

    Friend WithEvents lupSecondaryInsType As Phoenix.phxLookupEdit

    Friend WithEvents txtTertiaryID As DevExpress.XtraEditors.TextEdit

    Friend WithEvents dtpTertiaryExpiration As DevExpress.XtraEditors.DateEdit

    Friend WithEvents txtTertiaryGroupName As DevExpress.XtraEditors.TextEdit

    Friend WithEvents txtTertiaryAuth As DevExpress.XtraEditors.ButtonEdit

    Friend WithEvents dtpTertiaryIssueDate As DevExpress.XtraEditors.DateEdit

    Friend WithEvents lupTertiaryInsType As Phoenix.phxLookupEdit
#End Region
End Class
