Partial Class frmPractice
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtExTaxID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cboExUseTaxID As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboUseTaxID As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciPhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExtension As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFax As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgIDExceptions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciIDExceptions As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgExceptionDetails As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciExceptionInsuranceCompany As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExceptionInsuranceCategory As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExceptionNPI As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExceptionTaxonomy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExceptionID1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExceptionID2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExCancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExOK As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExQ1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExQ2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExUseTaxID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExSSN As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExTaxID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciHomeEmail  As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lcgDefaultIDs As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciNPI As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciID2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciID1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTaxonomy As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciQ1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciQ2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciExUseTaxID1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSSN As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTaxID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciMobile As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciWorkEmail As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFullTitle As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAddress1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAddress2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciZip As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCity As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciState As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tbrProvider As System.Windows.Forms.ToolStrip

    Friend WithEvents cmdLayout As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuCustomizeLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoadLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtPayToPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPayToFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPayToAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPayToAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPayToZip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPayToCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPayToState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lcgPracticePayTo As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciPayToPhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPayToFax As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPayToAddress1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPayToAddress2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPayToZip As DevExpress.XtraLayout.LayoutControlItem

End Class
