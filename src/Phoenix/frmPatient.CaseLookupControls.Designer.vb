Partial Class frmPatient
    Inherits System.Windows.Forms.Form

    Friend WithEvents lupCaseSecondaryIns As Phoenix.phxLookupEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciCaseSecondaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCaseTertiaryIns As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lupCaseEmployer As Phoenix.phxLookupEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseReferringProvider As Phoenix.phxLookupEdit
    Friend WithEvents SearchLookUpEdit8View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseAttorney As Phoenix.phxLookupEdit
    Friend WithEvents SearchLookUpEdit7View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseSupervisingProvider As Phoenix.phxLookupEdit
    Friend WithEvents SearchLookUpEdit6View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseDefaultProvider As Phoenix.phxLookupEdit
    Friend WithEvents SearchLookUpEdit5View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCasePCP As Phoenix.phxLookupEdit
    Friend WithEvents SearchLookUpEdit4View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseReferringPatient As Phoenix.phxLookupEdit
    Friend WithEvents SearchLookUpEdit3View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCaseFacility As Phoenix.phxLookupEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lciReferringPatient As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboAccordionShow As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lupRPAttorney As Phoenix.phxLookupEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupRPGuarantor As Phoenix.phxLookupEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupRPPatient As Phoenix.phxLookupEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lupCasePrimarySubscriberGuarantor As Phoenix.phxLookupEdit
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
End Class
