Partial Class frmPractice
    Inherits System.Windows.Forms.Form

    Friend WithEvents LayoutControlProvider As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents lupQualifier2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lupQualifier1 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lupExQ2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lupExQ1 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtExID2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExID1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExTaxonomy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEXNPI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents sluExInsuranceCategory As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents SearchLookUpEdit2View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sluExInsurance As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents flxIDExceptions As DataGridView
    Friend WithEvents txtWorkEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtHomeEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMobile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExtension As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtZip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFullName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTaxonomy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNPI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtID1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtID2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdExCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSSN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTaxID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtExSSN As DevExpress.XtraEditors.TextEdit
End Class
