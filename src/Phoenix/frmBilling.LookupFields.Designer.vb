Partial Class frmBilling
    Inherits System.Windows.Forms.Form

    Friend WithEvents lupDetailCode As phxLookupEdit
    Friend WithEvents lciDetailTransactionCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupFacility As phxLookupEdit
    Friend WithEvents lupLocation As phxLookupEdit
    Friend WithEvents lupPatient As phxLookupEdit
    Friend WithEvents lciPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciLocation As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFacility As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupBillingCat1 As phxLookupEdit
    Friend WithEvents lupBillingCat2 As phxLookupEdit
    Friend WithEvents lciBillingCat2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciBillingCat1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupCase As phxLookupEdit
    Friend WithEvents lciCase As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupPrimaryInsurance As phxLookupEdit
    Friend WithEvents lciPrimaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupTertiaryInsurance As phxLookupEdit
    Friend WithEvents lupTertiarySubscriberPatient As phxLookupEdit
    Friend WithEvents lupTertiarySubscriberGuarantor As phxLookupEdit
    Friend WithEvents lupSecondaryInsurance As phxLookupEdit
    Friend WithEvents lupSecondarySubscriberPatient As phxLookupEdit
    Friend WithEvents lupSecondarySubscriberGuarantor As phxLookupEdit
    Friend WithEvents lupPrimarySubscriberPatient As phxLookupEdit
    Friend WithEvents lupPrimarySubscriberGuarantor As phxLookupEdit
    Friend WithEvents lciPrimarySubscriberGuarantor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPrimarySubscriberPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSecondarySubscriberGuarantor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSecondarySubscriberPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSecondaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTertiarySubscriberGuarantor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTertiarySubscriberPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTertiaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupAttorney As phxLookupEdit
End Class
