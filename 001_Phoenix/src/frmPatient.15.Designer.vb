Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    Friend WithEvents lupCaseSecondaryIns As Phoenix.lanvemexLookupEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciCaseSecondaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseTertiaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupCaseEmployer As Phoenix.lanvemexLookupEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseReferringProvider As Phoenix.lanvemexLookupEdit
    Friend WithEvents SearchLookUpEdit8View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseAttorney As Phoenix.lanvemexLookupEdit
    Friend WithEvents SearchLookUpEdit7View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseSupervisingProvider As Phoenix.lanvemexLookupEdit
    Friend WithEvents SearchLookUpEdit6View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseDefaultProvider As Phoenix.lanvemexLookupEdit
    Friend WithEvents SearchLookUpEdit5View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCasePCP As Phoenix.lanvemexLookupEdit
    Friend WithEvents SearchLookUpEdit4View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseReferringPatient As Phoenix.lanvemexLookupEdit
    Friend WithEvents SearchLookUpEdit3View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseFacility As Phoenix.lanvemexLookupEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciReferringPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboAccordionShow As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lupRPAttorney As Phoenix.lanvemexLookupEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupRPGuarantor As Phoenix.lanvemexLookupEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupRPPatient As Phoenix.lanvemexLookupEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCasePrimarySubscriberGuarantor As Phoenix.lanvemexLookupEdit
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
End Class
