Partial Class frmTaskCenter
    Inherits System.Windows.Forms.Form

    Friend WithEvents viewPatientFrom As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluIns3To As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewIns3To As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluIns3From As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewIns3From As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluIns2To As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewIns2To As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluIns2From As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewIns2From As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciSecondaryInsuranceFrom As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSecondaryInsuranceTo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTertiaryInsuranceFrom As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTertiaryInsuranceTo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPatientFrom As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPatientTo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtClaimBalanceTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtClaimBalanceFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciClaimBalanceFrom As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciClaimBalanceTo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgTaskDates As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgTaskInsurances As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lcgTaskPatients As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents sluPatCat2To As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewPatCat2To As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluPatCat2From As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewPatCat2From As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluPatCat1To As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewPatCat1To As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluPatCat1From As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewPatCat1From As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciSluPatCat1From As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSluPatCat1To As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSluPatCat2From As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSluPatCat2To As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgTaskBilling As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents sluInsuranceCategory1From As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewInsuranceCategory1From As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciPrimaryInsuranceFrom1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents sluInsuranceCategory2From As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewInsuranceCategory2From As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluInsuranceCategory3From As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewInsuranceCategory3From As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciPrimaryInsuranceFrom2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPrimaryInsuranceFrom3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents sluInsuranceCategory1To As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewInsuranceCategory1To As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluInsuranceCategory2To As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewInsuranceCategory2To As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluInsuranceCategory3To As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents viewInsuranceCategory3To As DevExpress.XtraGrid.Views.Grid.GridView

End Class
