Partial Class frmBilling
    Inherits System.Windows.Forms.Form

    Friend WithEvents lupDetailCode As lanvemexLookupEdit
    Friend WithEvents lciDetailTransactionCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupFacility As lanvemexLookupEdit
    Friend WithEvents lupLocation As lanvemexLookupEdit
    Friend WithEvents lupPatient As lanvemexLookupEdit
    Friend WithEvents lciPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciLocation As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFacility As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupBillingCat1 As lanvemexLookupEdit
    Friend WithEvents lupBillingCat2 As lanvemexLookupEdit
    Friend WithEvents lciBillingCat2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciBillingCat1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupCase As lanvemexLookupEdit
    Friend WithEvents lciCase As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupPrimaryInsurance As lanvemexLookupEdit
    Friend WithEvents lciPrimaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupTertiaryInsurance As lanvemexLookupEdit
    Friend WithEvents lupTertiarySubscriberPatient As lanvemexLookupEdit
    Friend WithEvents lupTertiarySubscriberGuarantor As lanvemexLookupEdit
    Friend WithEvents lupSecondaryInsurance As lanvemexLookupEdit
    Friend WithEvents lupSecondarySubscriberPatient As lanvemexLookupEdit
    Friend WithEvents lupSecondarySubscriberGuarantor As lanvemexLookupEdit
    Friend WithEvents lupPrimarySubscriberPatient As lanvemexLookupEdit
    Friend WithEvents lupPrimarySubscriberGuarantor As lanvemexLookupEdit
    Friend WithEvents lciPrimarySubscriberGuarantor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPrimarySubscriberPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSecondarySubscriberGuarantor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSecondarySubscriberPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSecondaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTertiarySubscriberGuarantor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTertiarySubscriberPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTertiaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupAttorney As lanvemexLookupEdit
End Class
