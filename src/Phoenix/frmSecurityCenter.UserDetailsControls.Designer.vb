Partial Class frmSecurityCenter
    Inherits System.Windows.Forms.Form

    Friend WithEvents viewUsers As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lcgMasterUserList As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciSplitUsers As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciGridUsers As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridMasterUsers As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewMasterUsers As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlUserDetails As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents lcgUserDetails As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtQCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFullName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLastName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFirstName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMiddleName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtConfirmPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCloudWindowsUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtpAccountExpires As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ckUserIsSA As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtMobile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents picUserImage As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents cmdLoadImage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ckUseWindowsLogin As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdClearImage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciCmdAdd As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCmdDelete As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents cmdEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciCmdEdit As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciCmdSave As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceLeftOfPP As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents SimpleLabelItem2 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents txtPin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cdlFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmdSaveUsersForPractice As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSavePracticesForUser As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciCmdSaveUsersForPractice As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCmdSavePracticesForUser As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents memoHIPAA As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lciMemo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lcgSiteSecurity As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ckDB As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtInitialQCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents optStatus As DevExpress.XtraEditors.RadioGroup

End Class
