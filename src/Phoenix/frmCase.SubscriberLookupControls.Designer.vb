Partial Class frmCase
    Inherits System.Windows.Forms.Form

    Friend WithEvents lupCaseDefaultProvider As Phoenix.phxLookupEdit
    Friend WithEvents SearchLookUpEdit5View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCasePCP As Phoenix.phxLookupEdit
    Friend WithEvents SearchLookUpEdit4View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseReferringPatient As Phoenix.phxLookupEdit
    Friend WithEvents SearchLookUpEdit3View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseFacility As Phoenix.phxLookupEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciReferringPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupRPAttorney As Phoenix.phxLookupEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupRPGuarantor As Phoenix.phxLookupEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupRPPatient As Phoenix.phxLookupEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciRPPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciRPGuarantor As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciRPAttorney As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupCasePrimarySubscriberGuarantor As Phoenix.phxLookupEdit
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCasePrimarySubscriberPatient As Phoenix.phxLookupEdit
    Friend WithEvents GridView7 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cboCasePrimarySubscriberIs As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents cboCaseSecondarySubscriberIs As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents lupCaseSecondarySubscriberPatient As Phoenix.phxLookupEdit
    Friend WithEvents GridView71 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseSecondarySubscriberGuarantor As Phoenix.phxLookupEdit
    Friend WithEvents GridView81 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseTertiarySubscriberGuarantor As Phoenix.phxLookupEdit
    Friend WithEvents GridView811 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cboCaseTertiarySubscriberIs As DevExpress.XtraEditors.ComboBoxEdit
End Class
