<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserSecurityTemplates
	Inherits Global.Phoenix.phxBaseForm

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Node7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Schedule", New System.Windows.Forms.TreeNode() {Node7, Node8, Node9})
        Dim Node11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Resources", New System.Windows.Forms.TreeNode() {Node11, Node12, Node13})
        Dim Node59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Appointment Type", New System.Windows.Forms.TreeNode() {Node59, Node60, Node61})
        Dim Node63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Appointment Status Codes", New System.Windows.Forms.TreeNode() {Node63, Node64, Node65})
        Dim Node67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Schedule", New System.Windows.Forms.TreeNode() {Node10, Node14, Node62, Node66})
        Dim Node29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node31xx As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Patients", New System.Windows.Forms.TreeNode() {Node29, Node30, Node31})
        Dim Node32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node34xx As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guarantors", New System.Windows.Forms.TreeNode() {Node32, Node33, Node34})
        Dim Node35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Check Eligibility", New System.Windows.Forms.TreeNode() {Node35, Node36, Node37})
        Dim Node38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("View Past Results", New System.Windows.Forms.TreeNode() {Node38, Node39, Node40})
        Dim Node22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Patient Notes", New System.Windows.Forms.TreeNode() {Node22, Node41, Node42})
        Dim Node43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Default Patient", New System.Windows.Forms.TreeNode() {Node43, Node44, Node45})
        Dim Node46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Merge Patients", New System.Windows.Forms.TreeNode() {Node46, Node47, Node48})
        Dim Node26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Archive Patients")
        Dim Node50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Patient Categories", New System.Windows.Forms.TreeNode() {Node50, Node51, Node52})
        Dim Node54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Warning Codes", New System.Windows.Forms.TreeNode() {Node54, Node55, Node56})
        Dim Node57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node59xx As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node60xx As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Work Status", New System.Windows.Forms.TreeNode() {Node57, Node58, Node59xx})
        Dim Node60xxx As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Patients", New System.Windows.Forms.TreeNode() {Node31xx, Node34xx, Node20, Node21, Node23, Node24, Node25, Node26, Node27, Node28, Node60xx})
        Dim Node83 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node84 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node85 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node86 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Critical Edits")
        Dim Node77 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Billing", New System.Windows.Forms.TreeNode() {Node83, Node84, Node85, Node86})
        Dim Node89 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node90 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node91 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node87 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Task Center", New System.Windows.Forms.TreeNode() {Node89, Node90, Node91})
        Dim Node88 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transmit Claims")
        Dim Node93 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Post")
        Dim Node94 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Post Multiple")
        Dim Node95 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unpost")
        Dim Node92 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Autopost ERAs", New System.Windows.Forms.TreeNode() {Node93, Node94, Node95})
        Dim Node96 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node97 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node98 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node99 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("ERA Reason Codes", New System.Windows.Forms.TreeNode() {Node96, Node97, Node98})
        Dim Node100 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node101 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node102 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node103 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transaction Codes", New System.Windows.Forms.TreeNode() {Node100, Node101, Node102})
        Dim Node104 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node105 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node106 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node107 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Diagnosis Codes", New System.Windows.Forms.TreeNode() {Node104, Node105, Node106})
        Dim Node108 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node109 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node110 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node111 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fee Schedules", New System.Windows.Forms.TreeNode() {Node108, Node109, Node110})
        Dim Node112 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node113 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node114 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node115 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Billing Picklists", New System.Windows.Forms.TreeNode() {Node112, Node113, Node114})
        Dim Node116 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node117 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node118 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node119 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Providers", New System.Windows.Forms.TreeNode() {Node116, Node117, Node118})
        Dim Node120 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node121 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node122 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node123 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insurance", New System.Windows.Forms.TreeNode() {Node120, Node121, Node122})
        Dim Node124 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node125 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node126 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node127 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Referring Providers", New System.Windows.Forms.TreeNode() {Node124, Node125, Node126})
        Dim Node128 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node129 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node130 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node131 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facilities", New System.Windows.Forms.TreeNode() {Node128, Node129, Node130})
        Dim Node132 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node133 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node134 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node135 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Attorneys", New System.Windows.Forms.TreeNode() {Node132, Node133, Node134})
        Dim Node136 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node137 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node138 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node139 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employers", New System.Windows.Forms.TreeNode() {Node136, Node137, Node138})
        Dim Node140 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node141 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node142 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node143 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Other Addresses", New System.Windows.Forms.TreeNode() {Node140, Node141, Node142})
        Dim Node144 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node145 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Practice", New System.Windows.Forms.TreeNode() {Node144})
        Dim Node76 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Billing", New System.Windows.Forms.TreeNode() {Node77, Node87, Node88, Node92, Node99, Node103, Node107, Node111, Node115, Node119, Node123, Node127, Node131, Node135, Node139, Node143, Node145})
        Dim Node146 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("All Reports")
        Dim Node147 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node148 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node149 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node150 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report Designer", New System.Windows.Forms.TreeNode() {Node147, Node148, Node149})
        Dim Node151 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node152 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node153 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node154 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("File Maker", New System.Windows.Forms.TreeNode() {Node151, Node152, Node153})
        Dim Node155 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node156 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node157 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node158 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Table Maker", New System.Windows.Forms.TreeNode() {Node155, Node156, Node157})
        Dim Node159 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Spreadsheets")
        Dim Node160 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", New System.Windows.Forms.TreeNode() {Node146, Node150, Node154, Node158, Node159})
        Dim Node161 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node162 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Preferences", New System.Windows.Forms.TreeNode() {Node161})
        Dim Node163 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node164 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Preferences", New System.Windows.Forms.TreeNode() {Node163})
        Dim Node165 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node166 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node167 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node168 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Users", New System.Windows.Forms.TreeNode() {Node165, Node166, Node167})
        Dim Node169 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node170 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node171 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node172 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Security Templates", New System.Windows.Forms.TreeNode() {Node169, Node170, Node171})
        Dim Node173 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Change Password")
        Dim Node174 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node175 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node176 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node177 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Custom Fields", New System.Windows.Forms.TreeNode() {Node174, Node175, Node176})
        Dim Node178 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Backups")
        Dim Node179 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import")
        Dim Node180 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Export")
        Dim Node181 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node182 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node183 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node184 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Quotes", New System.Windows.Forms.TreeNode() {Node181, Node182, Node183})
        Dim Node185 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim Node186 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim Node187 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim Node188 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("EDI Connections", New System.Windows.Forms.TreeNode() {Node185, Node186, Node187})
        Dim Node189 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Admin", New System.Windows.Forms.TreeNode() {Node162, Node164, Node168, Node172, Node173, Node177, Node178, Node179, Node180, Node184, Node188})
        Dim Node190 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("About")
        Dim Node191 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Registration")
        Dim Node192 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Remote Assistance")
        Dim Node193 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Check for Updates")
        Dim Node194 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Help", New System.Windows.Forms.TreeNode() {Node190, Node191, Node192, Node193})
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.tmrGo = New System.Windows.Forms.Timer(Me.components)
        Me.LayoutControlSecurityTemplates = New DevExpress.XtraLayout.LayoutControl()
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        Me.gridUsers = New DevExpress.XtraGrid.GridControl()
        Me.viewUsers = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtDescription = New DevExpress.XtraEditors.TextEdit()
        Me.tvwSecurityProfile = New System.Windows.Forms.TreeView()
        Me.lupQCODE = New DevExpress.XtraEditors.LookUpEdit()
        Me.cboShowUsers = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgSecurityTemplate = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSecurityProfile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgUsers = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciGridUsers = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciShowUsers = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDescription = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAdd = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDelete = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSave = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControlSecurityTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlSecurityTemplates.SuspendLayout()
        CType(Me.gridUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupQCODE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboShowUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSecurityTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecurityProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGridUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciShowUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrGo
        '
        Me.tmrGo.Interval = 10
        '
        'LayoutControlSecurityTemplates
        '
        Me.LayoutControlSecurityTemplates.Controls.Add(Me.cmdAdd)
        Me.LayoutControlSecurityTemplates.Controls.Add(Me.cmdDelete)
        Me.LayoutControlSecurityTemplates.Controls.Add(Me.cmdSave)
        Me.LayoutControlSecurityTemplates.Controls.Add(Me.gridUsers)
        Me.LayoutControlSecurityTemplates.Controls.Add(Me.txtDescription)
        Me.LayoutControlSecurityTemplates.Controls.Add(Me.tvwSecurityProfile)
        Me.LayoutControlSecurityTemplates.Controls.Add(Me.lupQCODE)
        Me.LayoutControlSecurityTemplates.Controls.Add(Me.cboShowUsers)
        Me.LayoutControlSecurityTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlSecurityTemplates.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlSecurityTemplates.Name = "LayoutControlSecurityTemplates"
        Me.LayoutControlSecurityTemplates.Root = Me.Root
        Me.LayoutControlSecurityTemplates.Size = New System.Drawing.Size(857, 988)
        Me.LayoutControlSecurityTemplates.TabIndex = 271
        Me.LayoutControlSecurityTemplates.Text = "LayoutControl1"
        '
        'cmdAdd
        '
        Me.cmdAdd.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.cmdAdd.Appearance.Options.UseBorderColor = True
        Me.cmdAdd.ImageOptions.Image = Global.Phoenix.My.Resources.Resources.Add16
        Me.cmdAdd.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmdAdd.Location = New System.Drawing.Point(549, 12)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdAdd.Size = New System.Drawing.Size(96, 22)
        Me.cmdAdd.StyleController = Me.LayoutControlSecurityTemplates
        Me.cmdAdd.TabIndex = 251
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.Text = "Add"
        '
        'cmdDelete
        '
        Me.cmdDelete.ImageOptions.Image = Global.Phoenix.My.Resources.Resources.Delete16
        Me.cmdDelete.Location = New System.Drawing.Point(649, 12)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdDelete.Size = New System.Drawing.Size(96, 22)
        Me.cmdDelete.StyleController = Me.LayoutControlSecurityTemplates
        Me.cmdDelete.TabIndex = 250
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "Delete"
        '
        'cmdSave
        '
        Me.cmdSave.Appearance.Options.UseTextOptions = True
        Me.cmdSave.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdSave.ImageOptions.Image = Global.Phoenix.My.Resources.Resources.Save16
        Me.cmdSave.Location = New System.Drawing.Point(749, 12)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdSave.Size = New System.Drawing.Size(96, 22)
        Me.cmdSave.StyleController = Me.LayoutControlSecurityTemplates
        Me.cmdSave.TabIndex = 252
        Me.cmdSave.TabStop = False
        Me.cmdSave.Text = "Save"
        '
        'gridUsers
        '
        Me.gridUsers.Location = New System.Drawing.Point(24, 577)
        Me.gridUsers.MainView = Me.viewUsers
        Me.gridUsers.Name = "gridUsers"
        Me.gridUsers.Size = New System.Drawing.Size(809, 387)
        Me.gridUsers.TabIndex = 249
        Me.gridUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewUsers})
        '
        'viewUsers
        '
        Me.viewUsers.GridControl = Me.gridUsers
        Me.viewUsers.Name = "viewUsers"
        Me.viewUsers.OptionsSelection.MultiSelect = True
        Me.viewUsers.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        Me.viewUsers.OptionsView.ShowGroupPanel = False
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(72, 38)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.MaxLength = 50
        Me.txtDescription.Size = New System.Drawing.Size(773, 20)
        Me.txtDescription.StyleController = Me.LayoutControlSecurityTemplates
        Me.txtDescription.TabIndex = 4
        '
        'tvwSecurityProfile
        '
        Me.tvwSecurityProfile.CheckBoxes = True
        Me.tvwSecurityProfile.Location = New System.Drawing.Point(24, 96)
        Me.tvwSecurityProfile.Name = "tvwSecurityProfile"
        Node7.Name = "Node7"
        Node7.Text = "Add"
        Node8.Name = "Node8"
        Node8.Text = "Edit"
        Node9.Name = "Node9"
        Node9.Text = "Delete"
        Node10.Name = "nodeSchedule"
        Node10.Tag = "frmSchedule"
        Node10.Text = "Schedule"
        Node11.Name = "Node11"
        Node11.Text = "Add"
        Node12.Name = "Node12"
        Node12.Text = "Edit"
        Node13.Name = "Node13"
        Node13.Text = "Delete"
        Node14.Name = "nodeResources"
        Node14.Tag = "frmResources"
        Node14.Text = "Resources"
        Node59.Name = "Node59"
        Node59.Text = "Add"
        Node60.Name = "Node60"
        Node60.Text = "Edit"
        Node61.Name = "Node61"
        Node61.Text = "Delete"
        Node62.Name = "nodeAppointmentType"
        Node62.Tag = "frmApptTypes"
        Node62.Text = "Appointment Type"
        Node63.Name = "Node62"
        Node63.Text = "Add"
        Node64.Name = "Node63"
        Node64.Text = "Edit"
        Node65.Name = "Node64"
        Node65.Text = "Delete"
        Node66.Name = "nodeApptStatusCode"
        Node66.Tag = "frmAppointmentStatusCodes"
        Node66.Text = "Appointment Status Codes"
        Node67.Name = "nodeMenuSchedule"
        Node67.Tag = "ribSchedule"
        Node67.Text = "Schedule"
        Node29.Name = "Node29"
        Node29.Text = "Add"
        Node30.Name = "Node30"
        Node30.Text = "Edit"
        Node31.Name = "Node31"
        Node31.Text = "Delete"
        Node31xx.Name = "nodePatients"
        Node31xx.Tag = "frmPatient"
        Node31xx.Text = "Patients"
        Node32.Name = "Node32"
        Node32.Text = "Add"
        Node33.Name = "Node33"
        Node33.Text = "Edit"
        Node34.Name = "Node34"
        Node34.Text = "Delete"
        Node34xx.Name = "nodeGuarantors"
        Node34xx.Tag = "frmGuarantor"
        Node34xx.Text = "Guarantors"
        Node35.Name = "Node35"
        Node35.Text = "Add"
        Node36.Name = "Node36"
        Node36.Text = "Edit"
        Node37.Name = "Node37"
        Node37.Text = "Delete"
        Node20.Name = "nodeCheckEligibility"
        Node20.Tag = "frmEligibility"
        Node20.Text = "Check Eligibility"
        Node38.Name = "Node38"
        Node38.Text = "Add"
        Node39.Name = "Node39"
        Node39.Text = "Edit"
        Node40.Name = "Node40"
        Node40.Text = "Delete"
        Node21.Name = "nodeViewPastEligibility"
        Node21.Tag = "frmViewEligibility"
        Node21.Text = "View Past Results"
        Node22.Name = "Node22"
        Node22.Text = "Add"
        Node41.Name = "Node41"
        Node41.Text = "Edit"
        Node42.Name = "Node42"
        Node42.Text = "Delete"
        Node23.Name = "nodePatientNotes"
        Node23.Tag = "frmPatientNotes"
        Node23.Text = "Patient Notes"
        Node43.Name = "Node43"
        Node43.Text = "Add"
        Node44.Name = "Node44"
        Node44.Text = "Edit"
        Node45.Name = "Node45"
        Node45.Text = "Delete"
        Node24.Name = "nodeDefaultPatient"
        Node24.Tag = "frmDefaultPatient"
        Node24.Text = "Default Patient"
        Node46.Name = "Node46"
        Node46.Text = "Add"
        Node47.Name = "Node47"
        Node47.Text = "Edit"
        Node48.Name = "Node48"
        Node48.Text = "Delete"
        Node25.Name = "nodeMergePatients"
        Node25.Tag = "frmMergePatients"
        Node25.Text = "Merge Patients"
        Node26.Name = "nodeArchivePatients"
        Node26.Tag = "frmArchivePatients"
        Node26.Text = "Archive Patients"
        Node50.Name = "Node50"
        Node50.Text = "Add"
        Node51.Name = "Node51"
        Node51.Text = "Edit"
        Node52.Name = "Node52"
        Node52.Text = "Delete"
        Node27.Name = "nodePatientCategories"
        Node27.Tag = "frmPatCat"
        Node27.Text = "Patient Categories"
        Node54.Name = "Node53"
        Node54.Text = "Add"
        Node55.Name = "Node54"
        Node55.Text = "Edit"
        Node56.Name = "Node55"
        Node56.Text = "Delete"
        Node28.Name = "nodeWarningCodes"
        Node28.Tag = "frmWarnings"
        Node28.Text = "Warning Codes"
        Node57.Name = "Node56"
        Node57.Text = "Add"
        Node58.Name = "Node57"
        Node58.Text = "Edit"
        Node59xx.Name = "Node58"
        Node59xx.Text = "Delete"
        Node60xx.Name = "nodeWorkStatus"
        Node60xx.Tag = "frmWorkStatus"
        Node60xx.Text = "Work Status"
        Node60xxx.Name = "nodeMenuPatients"
        Node60xxx.Tag = "ribPatients"
        Node60xxx.Text = "Patients"
        Node83.Name = "Node82"
        Node83.Text = "Add"
        Node84.Name = "Node83"
        Node84.Text = "Edit"
        Node85.Name = "Node84"
        Node85.Text = "Delete"
        Node86.Name = "Node85"
        Node86.Tag = "16"
        Node86.Text = "Critical Edits"
        Node77.Name = "nodeChargesAndPayments"
        Node77.Tag = "frmBilling"
        Node77.Text = "Billing"
        Node89.Name = "Node86"
        Node89.Text = "Add"
        Node90.Name = "Node87"
        Node90.Text = "Edit"
        Node91.Name = "Node88"
        Node91.Text = "Delete"
        Node87.Name = "nodeTaskManager"
        Node87.Tag = "frmTaskCenter"
        Node87.Text = "Task Center"
        Node88.Name = "nodeTransmitClaims"
        Node88.Tag = "frmTransmitClaims"
        Node88.Text = "Transmit Claims"
        Node93.Name = "Node89"
        Node93.Tag = "16"
        Node93.Text = "Post"
        Node94.Name = "Node90"
        Node94.Tag = "32"
        Node94.Text = "Post Multiple"
        Node95.Name = "Node91"
        Node95.Tag = "64"
        Node95.Text = "Unpost"
        Node92.Name = "nodeAutopost"
        Node92.Tag = "frmERAAutoPost"
        Node92.Text = "Autopost ERAs"
        Node96.Name = "Node92"
        Node96.Text = "Add"
        Node97.Name = "Node93"
        Node97.Text = "Edit"
        Node98.Name = "Node94"
        Node98.Text = "Delete"
        Node99.Name = "nodeERAReasonCodes"
        Node99.Tag = "frmERAReasonCodes"
        Node99.Text = "ERA Reason Codes"
        Node100.Name = "Node95"
        Node100.Text = "Add"
        Node101.Name = "Node96"
        Node101.Text = "Edit"
        Node102.Name = "Node97"
        Node102.Text = "Delete"
        Node103.Name = "nodeTransactionCodes"
        Node103.Tag = "frmTransactionCodes"
        Node103.Text = "Transaction Codes"
        Node104.Name = "Node98"
        Node104.Text = "Add"
        Node105.Name = "Node99"
        Node105.Text = "Edit"
        Node106.Name = "Node100"
        Node106.Text = "Delete"
        Node107.Name = "nodeDiagnosisCodes"
        Node107.Tag = "frmDiagnosisCodes"
        Node107.Text = "Diagnosis Codes"
        Node108.Name = "Node101"
        Node108.Text = "Add"
        Node109.Name = "Node102"
        Node109.Text = "Edit"
        Node110.Name = "Node103"
        Node110.Text = "Delete"
        Node111.Name = "nodeFeeSchedules"
        Node111.Tag = "frmFeeSchedules"
        Node111.Text = "Fee Schedules"
        Node112.Name = "Node104"
        Node112.Text = "Add"
        Node113.Name = "Node105"
        Node113.Text = "Edit"
        Node114.Name = "Node106"
        Node114.Text = "Delete"
        Node115.Name = "nodeBillingPicklists"
        Node115.Tag = "frmBillingPicklists"
        Node115.Text = "Billing Picklists"
        Node116.Name = "Node107"
        Node116.Text = "Add"
        Node117.Name = "Node108"
        Node117.Text = "Edit"
        Node118.Name = "Node109"
        Node118.Text = "Delete"
        Node119.Name = "nodeProviders"
        Node119.Tag = "frmProvider"
        Node119.Text = "Providers"
        Node120.Name = "Node110"
        Node120.Text = "Add"
        Node121.Name = "Node111"
        Node121.Text = "Edit"
        Node122.Name = "Node112"
        Node122.Text = "Delete"
        Node123.Name = "nodeInsurance"
        Node123.Tag = "frmInsurance"
        Node123.Text = "Insurance"
        Node124.Name = "Node113"
        Node124.Text = "Add"
        Node125.Name = "Node114"
        Node125.Text = "Edit"
        Node126.Name = "Node115"
        Node126.Text = "Delete"
        Node127.Name = "nodeReferringProviders"
        Node127.Tag = "frmReferringProviders"
        Node127.Text = "Referring Providers"
        Node128.Name = "Node116"
        Node128.Text = "Add"
        Node129.Name = "Node117"
        Node129.Text = "Edit"
        Node130.Name = "Node118"
        Node130.Text = "Delete"
        Node131.Name = "nodeFacilities"
        Node131.Tag = "frmFacilities"
        Node131.Text = "Facilities"
        Node132.Name = "Node119"
        Node132.Text = "Add"
        Node133.Name = "Node120"
        Node133.Text = "Edit"
        Node134.Name = "Node121"
        Node134.Text = "Delete"
        Node135.Name = "nodeAttorneys"
        Node135.Tag = "frmAttorneys"
        Node135.Text = "Attorneys"
        Node136.Name = "Node122"
        Node136.Text = "Add"
        Node137.Name = "Node123"
        Node137.Text = "Edit"
        Node138.Name = "Node124"
        Node138.Text = "Delete"
        Node139.Name = "nodeEmployers"
        Node139.Tag = "frmEmployers"
        Node139.Text = "Employers"
        Node140.Name = "Node125"
        Node140.Text = "Add"
        Node141.Name = "Node126"
        Node141.Text = "Edit"
        Node142.Name = "Node127"
        Node142.Text = "Delete"
        Node143.Name = "nodeOtherAddresses"
        Node143.Tag = "frmOtherAddresses"
        Node143.Text = "Other Addresses"
        Node144.Name = "Node128"
        Node144.Text = "Edit"
        Node145.Name = "nodePractice"
        Node145.Tag = "frmPractice"
        Node145.Text = "Practice"
        Node76.Name = "nodeMenuBilling"
        Node76.Tag = "ribBilling"
        Node76.Text = "Billing"
        Node146.Name = "nodeAllReports"
        Node146.Tag = "frmAllReports"
        Node146.Text = "All Reports"
        Node147.Name = "Node135"
        Node147.Text = "Add"
        Node148.Name = "Node136"
        Node148.Text = "Edit"
        Node149.Name = "Node137"
        Node149.Text = "Delete"
        Node150.Name = "nodeReportDesigner"
        Node150.Tag = "frmReportDesigner"
        Node150.Text = "Report Designer"
        Node151.Name = "Node138"
        Node151.Text = "Add"
        Node152.Name = "Node139"
        Node152.Text = "Edit"
        Node153.Name = "Node140"
        Node153.Text = "Delete"
        Node154.Name = "nodeFileMaker"
        Node154.Tag = "frmFileMaker"
        Node154.Text = "File Maker"
        Node155.Name = "Node141"
        Node155.Text = "Add"
        Node156.Name = "Node142"
        Node156.Text = "Edit"
        Node157.Name = "Node143"
        Node157.Text = "Delete"
        Node158.Name = "nodeTableMaker"
        Node158.Tag = "frmTableMaker"
        Node158.Text = "Table Maker"
        Node159.Name = "nodeSpreadsheets"
        Node159.Tag = "frmSpreadsheet"
        Node159.Text = "Spreadsheets"
        Node160.Name = "nodeMenuReports"
        Node160.Tag = "ribReports"
        Node160.Text = "Reports"
        Node161.Name = "Node154"
        Node161.Text = "Edit"
        Node162.Name = "nodePreferences"
        Node162.Tag = "frmPreferences"
        Node162.Text = "Preferences"
        Node163.Name = "Node155"
        Node163.Text = "Edit"
        Node164.Name = "nodeUserPreferences"
        Node164.Tag = "frmUserPreferences"
        Node164.Text = "User Preferences"
        Node165.Name = "Node156"
        Node165.Text = "Add"
        Node166.Name = "Node157"
        Node166.Text = "Edit"
        Node167.Name = "Node158"
        Node167.Text = "Delete"
        Node168.Name = "nodeUsers"
        Node168.Tag = "frmUsers"
        Node168.Text = "Users"
        Node169.Name = "Node159"
        Node169.Text = "Add"
        Node170.Name = "Node160"
        Node170.Text = "Edit"
        Node171.Name = "Node161"
        Node171.Text = "Delete"
        Node172.Name = "nodeSecurityTemplates"
        Node172.Tag = "frmUserSecurityTemplates"
        Node172.Text = "User Security Templates"
        Node173.Name = "nodeChangePassword"
        Node173.Tag = "frmChangePassword"
        Node173.Text = "Change Password"
        Node174.Name = "Node162"
        Node174.Text = "Add"
        Node175.Name = "Node163"
        Node175.Text = "Edit"
        Node176.Name = "Node164"
        Node176.Text = "Delete"
        Node177.Name = "nodeCustomFields"
        Node177.Tag = "frmCustomFields"
        Node177.Text = "Custom Fields"
        Node178.Name = "nodeBackups"
        Node178.Tag = "frmBackups"
        Node178.Text = "Backups"
        Node179.Name = "nodeImport"
        Node179.Tag = "frmImport"
        Node179.Text = "Import"
        Node180.Name = "nodeExport"
        Node180.Tag = "frmExport"
        Node180.Text = "Export"
        Node181.Name = "Node165"
        Node181.Text = "Add"
        Node182.Name = "Node166"
        Node182.Text = "Edit"
        Node183.Name = "Node167"
        Node183.Text = "Delete"
        Node184.Name = "nodeQuotes"
        Node184.Tag = "frmQuotes"
        Node184.Text = "Quotes"
        Node185.Name = "Node168"
        Node185.Text = "Add"
        Node186.Name = "Node169"
        Node186.Text = "Edit"
        Node187.Name = "Node170"
        Node187.Text = "Delete"
        Node188.Name = "nodeEDIConnections"
        Node188.Tag = "frmEDIConnection"
        Node188.Text = "EDI Connections"
        Node189.Name = "nodeMenuAdmin"
        Node189.Tag = "ribAdmin"
        Node189.Text = "Admin"
        Node190.Name = "nodeAbout"
        Node190.Tag = "frmAbout"
        Node190.Text = "About"
        Node191.Name = "nodeRegistration"
        Node191.Tag = "frmRegistration"
        Node191.Text = "Registration"
        Node192.Name = "nodeRemoteAssistance"
        Node192.Tag = "frmRemoteAssistance"
        Node192.Text = "Remote Assistance"
        Node193.Name = "nodeCheckForUpdates"
        Node193.Tag = "frmCheckForUpdates"
        Node193.Text = "Check for Updates"
        Node194.Name = "nodeMenuHelp"
        Node194.Tag = "ribHelp"
        Node194.Text = "Help"
        Me.tvwSecurityProfile.Nodes.AddRange(New System.Windows.Forms.TreeNode() {Node67, Node60xxx, Node76, Node160, Node189, Node194})
        Me.tvwSecurityProfile.Size = New System.Drawing.Size(809, 409)
        Me.tvwSecurityProfile.TabIndex = 248
        '
        'lupQCODE
        '
        Me.lupQCODE.EnterMoveNextControl = True
        Me.lupQCODE.Location = New System.Drawing.Point(72, 12)
        Me.lupQCODE.MaximumSize = New System.Drawing.Size(0, 240)
        Me.lupQCODE.Name = "lupQCODE"
        Me.lupQCODE.Properties.AllowButtonNavigation = DevExpress.Utils.DefaultBoolean.[False]
        Me.lupQCODE.Properties.AllowMouseWheel = False
        Me.lupQCODE.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions1.Image = Global.Phoenix.My.Resources.Resources.Previous16
        EditorButtonImageOptions2.Image = Global.Phoenix.My.Resources.Resources.First16
        EditorButtonImageOptions4.Image = Global.Phoenix.My.Resources.Resources.Next16
        EditorButtonImageOptions5.Image = Global.Phoenix.My.Resources.Resources.Last16
        Me.lupQCODE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", "Previous", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, True, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", "First", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", "Lookup", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", "Next", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", "Last", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.lupQCODE.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lupQCODE.Properties.NullText = ""
        Me.lupQCODE.Properties.PopupFormMinSize = New System.Drawing.Size(400, 0)
        Me.lupQCODE.Properties.PopupWidth = 400
        Me.lupQCODE.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupQCODE.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQCODE.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupQCODE.Size = New System.Drawing.Size(294, 22)
        Me.lupQCODE.TabIndex = 92
        '
        'cboShowUsers
        '
        Me.cboShowUsers.Location = New System.Drawing.Point(84, 553)
        Me.cboShowUsers.Name = "cboShowUsers"
        Me.cboShowUsers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.cboShowUsers.Properties.Items.AddRange(New Object() {"With this Security Template", "Show All Users"})
        Me.cboShowUsers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboShowUsers.Size = New System.Drawing.Size(749, 20)
        Me.cboShowUsers.StyleController = Me.LayoutControlSecurityTemplates
        Me.cboShowUsers.TabIndex = 253
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgSecurityTemplate, Me.lcgUsers, Me.lciDescription, Me.lciAdd, Me.lciDelete, Me.lciSave, Me.EmptySpaceItem1, Me.LayoutControlItem1})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(857, 988)
        Me.Root.TextVisible = False
        '
        'lcgSecurityTemplate
        '
        Me.lcgSecurityTemplate.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Select All", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Select None", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Expand All", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Expand None", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgSecurityTemplate.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgSecurityTemplate.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSecurityProfile})
        Me.lcgSecurityTemplate.Location = New System.Drawing.Point(0, 50)
        Me.lcgSecurityTemplate.Name = "lcgSecurityTemplate"
        Me.lcgSecurityTemplate.Size = New System.Drawing.Size(837, 459)
        Me.lcgSecurityTemplate.Text = "Security Template"
        '
        'lciSecurityProfile
        '
        Me.lciSecurityProfile.Control = Me.tvwSecurityProfile
        Me.lciSecurityProfile.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecurityProfile.CustomizationFormText = "Security Profile"
        Me.lciSecurityProfile.Location = New System.Drawing.Point(0, 0)
        Me.lciSecurityProfile.MinSize = New System.Drawing.Size(156, 180)
        Me.lciSecurityProfile.Name = "lciSecurityProfile"
        Me.lciSecurityProfile.Size = New System.Drawing.Size(813, 413)
        Me.lciSecurityProfile.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciSecurityProfile.Text = "Security Profile"
        Me.lciSecurityProfile.TextVisible = False
        '
        'lcgUsers
        '
        Me.lcgUsers.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciGridUsers, Me.lciShowUsers})
        Me.lcgUsers.Location = New System.Drawing.Point(0, 509)
        Me.lcgUsers.Name = "lcgUsers"
        Me.lcgUsers.Size = New System.Drawing.Size(837, 459)
        Me.lcgUsers.Text = "Users"
        '
        'lciGridUsers
        '
        Me.lciGridUsers.Control = Me.gridUsers
        Me.lciGridUsers.Location = New System.Drawing.Point(0, 24)
        Me.lciGridUsers.Name = "lciGridUsers"
        Me.lciGridUsers.Size = New System.Drawing.Size(813, 391)
        Me.lciGridUsers.TextVisible = False
        '
        'lciShowUsers
        '
        Me.lciShowUsers.Control = Me.cboShowUsers
        Me.lciShowUsers.Location = New System.Drawing.Point(0, 0)
        Me.lciShowUsers.Name = "lciShowUsers"
        Me.lciShowUsers.Size = New System.Drawing.Size(813, 24)
        Me.lciShowUsers.Text = "Show Users"
        Me.lciShowUsers.TextSize = New System.Drawing.Size(56, 13)
        '
        'lciDescription
        '
        Me.lciDescription.Control = Me.txtDescription
        Me.lciDescription.Location = New System.Drawing.Point(0, 26)
        Me.lciDescription.Name = "lciDescription"
        Me.lciDescription.Size = New System.Drawing.Size(837, 24)
        Me.lciDescription.Text = "Description"
        Me.lciDescription.TextSize = New System.Drawing.Size(56, 13)
        '
        'lciAdd
        '
        Me.lciAdd.AllowHide = False
        Me.lciAdd.Control = Me.cmdAdd
        Me.lciAdd.Location = New System.Drawing.Point(537, 0)
        Me.lciAdd.MaxSize = New System.Drawing.Size(100, 26)
        Me.lciAdd.MinSize = New System.Drawing.Size(51, 26)
        Me.lciAdd.Name = "lciAdd"
        Me.lciAdd.OptionsCustomization.AllowDrag = DevExpress.XtraLayout.ItemDragDropMode.AllowDragAndAllowDrop
        Me.lciAdd.OptionsCustomization.AllowDrop = DevExpress.XtraLayout.ItemDragDropMode.AllowDragAndAllowDrop
        Me.lciAdd.Size = New System.Drawing.Size(100, 26)
        Me.lciAdd.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciAdd.TextVisible = False
        '
        'lciDelete
        '
        Me.lciDelete.AllowHide = False
        Me.lciDelete.Control = Me.cmdDelete
        Me.lciDelete.Location = New System.Drawing.Point(637, 0)
        Me.lciDelete.MaxSize = New System.Drawing.Size(100, 26)
        Me.lciDelete.MinSize = New System.Drawing.Size(63, 26)
        Me.lciDelete.Name = "lciDelete"
        Me.lciDelete.OptionsCustomization.AllowDrag = DevExpress.XtraLayout.ItemDragDropMode.AllowDragAndAllowDrop
        Me.lciDelete.OptionsCustomization.AllowDrop = DevExpress.XtraLayout.ItemDragDropMode.AllowDragAndAllowDrop
        Me.lciDelete.Size = New System.Drawing.Size(100, 26)
        Me.lciDelete.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciDelete.TextVisible = False
        '
        'lciSave
        '
        Me.lciSave.AllowHide = False
        Me.lciSave.Control = Me.cmdSave
        Me.lciSave.Location = New System.Drawing.Point(737, 0)
        Me.lciSave.MaxSize = New System.Drawing.Size(100, 26)
        Me.lciSave.MinSize = New System.Drawing.Size(56, 26)
        Me.lciSave.Name = "lciSave"
        Me.lciSave.OptionsCustomization.AllowDrag = DevExpress.XtraLayout.ItemDragDropMode.AllowDragAndAllowDrop
        Me.lciSave.OptionsCustomization.AllowDrop = DevExpress.XtraLayout.ItemDragDropMode.AllowDragAndAllowDrop
        Me.lciSave.Size = New System.Drawing.Size(100, 26)
        Me.lciSave.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciSave.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(358, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(179, 26)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lupQCODE
        Me.LayoutControlItem1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem1.CustomizationFormText = "Quick Code"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(358, 26)
        Me.LayoutControlItem1.Text = "Quick Code"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(56, 13)
        '
        'frmUserSecurityTemplates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 988)
        Me.Controls.Add(Me.LayoutControlSecurityTemplates)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserSecurityTemplates"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Security Templates"
        CType(Me.LayoutControlSecurityTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlSecurityTemplates.ResumeLayout(False)
        CType(Me.gridUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupQCODE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboShowUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSecurityTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSecurityProfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGridUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciShowUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents tmrGo As System.Windows.Forms.Timer
	Friend WithEvents LayoutControlSecurityTemplates As DevExpress.XtraLayout.LayoutControl
	Friend WithEvents txtDescription As DevExpress.XtraEditors.TextEdit
	Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents lciDescription As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents lcgSecurityTemplate As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents tvwSecurityProfile As System.Windows.Forms.TreeView
	Friend WithEvents lciSecurityProfile As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridUsers As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewUsers As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lcgUsers As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciGridUsers As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciAdd As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDelete As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSave As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lupQCODE As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboShowUsers As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciShowUsers As DevExpress.XtraLayout.LayoutControlItem
End Class
