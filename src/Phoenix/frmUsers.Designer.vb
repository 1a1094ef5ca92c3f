Partial Class frmUsers
	Inherits phxBaseForm

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Schedule", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Resources", New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode6, TreeNode7})
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Appointment Type", New System.Windows.Forms.TreeNode() {TreeNode9, TreeNode10, TreeNode11})
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Appointment Status Codes", New System.Windows.Forms.TreeNode() {TreeNode13, TreeNode14, TreeNode15})
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Schedule", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode8, TreeNode12, TreeNode16})
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Patients", New System.Windows.Forms.TreeNode() {TreeNode18, TreeNode19, TreeNode20})
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Guarantors", New System.Windows.Forms.TreeNode() {TreeNode22, TreeNode23, TreeNode24})
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Check Eligibility", New System.Windows.Forms.TreeNode() {TreeNode26, TreeNode27, TreeNode28})
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("View Past Results", New System.Windows.Forms.TreeNode() {TreeNode30, TreeNode31, TreeNode32})
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Patient Notes", New System.Windows.Forms.TreeNode() {TreeNode34, TreeNode35, TreeNode36})
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Default Patient", New System.Windows.Forms.TreeNode() {TreeNode38, TreeNode39, TreeNode40})
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Merge Patients", New System.Windows.Forms.TreeNode() {TreeNode42, TreeNode43, TreeNode44})
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Archive Patients")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Patient Categories", New System.Windows.Forms.TreeNode() {TreeNode47, TreeNode48, TreeNode49})
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Warning Codes", New System.Windows.Forms.TreeNode() {TreeNode51, TreeNode52, TreeNode53})
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Work Status", New System.Windows.Forms.TreeNode() {TreeNode55, TreeNode56, TreeNode57})
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Patients", New System.Windows.Forms.TreeNode() {TreeNode21, TreeNode25, TreeNode29, TreeNode33, TreeNode37, TreeNode41, TreeNode45, TreeNode46, TreeNode50, TreeNode54, TreeNode58})
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Critical Edits")
        Dim TreeNode64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Billing", New System.Windows.Forms.TreeNode() {TreeNode60, TreeNode61, TreeNode62, TreeNode63})
        Dim TreeNode65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode68 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Task Center", New System.Windows.Forms.TreeNode() {TreeNode65, TreeNode66, TreeNode67})
        Dim TreeNode69 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transmit Claims")
        Dim TreeNode70 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Post")
        Dim TreeNode71 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Post Multiple")
        Dim TreeNode72 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unpost")
        Dim TreeNode73 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Autopost ERAs", New System.Windows.Forms.TreeNode() {TreeNode70, TreeNode71, TreeNode72})
        Dim TreeNode74 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode75 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode76 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode77 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("ERA Reason Codes", New System.Windows.Forms.TreeNode() {TreeNode74, TreeNode75, TreeNode76})
        Dim TreeNode78 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode79 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode80 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode81 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Transaction Codes", New System.Windows.Forms.TreeNode() {TreeNode78, TreeNode79, TreeNode80})
        Dim TreeNode82 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode83 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode84 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode85 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Diagnosis Codes", New System.Windows.Forms.TreeNode() {TreeNode82, TreeNode83, TreeNode84})
        Dim TreeNode86 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode87 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode88 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode89 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fee Schedules", New System.Windows.Forms.TreeNode() {TreeNode86, TreeNode87, TreeNode88})
        Dim TreeNode90 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode91 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode92 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode93 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Billing Picklists", New System.Windows.Forms.TreeNode() {TreeNode90, TreeNode91, TreeNode92})
        Dim TreeNode94 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode95 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode96 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode97 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Providers", New System.Windows.Forms.TreeNode() {TreeNode94, TreeNode95, TreeNode96})
        Dim TreeNode98 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode99 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode100 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode101 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insurance", New System.Windows.Forms.TreeNode() {TreeNode98, TreeNode99, TreeNode100})
        Dim TreeNode102 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode103 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode104 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode105 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Referring Providers", New System.Windows.Forms.TreeNode() {TreeNode102, TreeNode103, TreeNode104})
        Dim TreeNode106 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode107 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode108 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode109 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Facilities", New System.Windows.Forms.TreeNode() {TreeNode106, TreeNode107, TreeNode108})
        Dim TreeNode110 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode111 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode112 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode113 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Attorneys", New System.Windows.Forms.TreeNode() {TreeNode110, TreeNode111, TreeNode112})
        Dim TreeNode114 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode115 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode116 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode117 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Employers", New System.Windows.Forms.TreeNode() {TreeNode114, TreeNode115, TreeNode116})
        Dim TreeNode118 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode119 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode120 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode121 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Other Addresses", New System.Windows.Forms.TreeNode() {TreeNode118, TreeNode119, TreeNode120})
        Dim TreeNode122 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode123 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Practice", New System.Windows.Forms.TreeNode() {TreeNode122})
        Dim TreeNode124 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Billing", New System.Windows.Forms.TreeNode() {TreeNode64, TreeNode68, TreeNode69, TreeNode73, TreeNode77, TreeNode81, TreeNode85, TreeNode89, TreeNode93, TreeNode97, TreeNode101, TreeNode105, TreeNode109, TreeNode113, TreeNode117, TreeNode121, TreeNode123})
        Dim TreeNode125 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("All Reports")
        Dim TreeNode126 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode127 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode128 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode129 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report Designer", New System.Windows.Forms.TreeNode() {TreeNode126, TreeNode127, TreeNode128})
        Dim TreeNode130 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode131 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode132 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode133 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("File Maker", New System.Windows.Forms.TreeNode() {TreeNode130, TreeNode131, TreeNode132})
        Dim TreeNode134 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode135 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode136 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode137 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Table Maker", New System.Windows.Forms.TreeNode() {TreeNode134, TreeNode135, TreeNode136})
        Dim TreeNode138 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Spreadsheets")
        Dim TreeNode139 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", New System.Windows.Forms.TreeNode() {TreeNode125, TreeNode129, TreeNode133, TreeNode137, TreeNode138})
        Dim TreeNode140 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode141 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Preferences", New System.Windows.Forms.TreeNode() {TreeNode140})
        Dim TreeNode142 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode143 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Preferences", New System.Windows.Forms.TreeNode() {TreeNode142})
        Dim TreeNode144 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode145 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode146 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode147 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Users", New System.Windows.Forms.TreeNode() {TreeNode144, TreeNode145, TreeNode146})
        Dim TreeNode148 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode149 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode150 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode151 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Security Templates", New System.Windows.Forms.TreeNode() {TreeNode148, TreeNode149, TreeNode150})
        Dim TreeNode152 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Change Password")
        Dim TreeNode153 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode154 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode155 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode156 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Custom Fields", New System.Windows.Forms.TreeNode() {TreeNode153, TreeNode154, TreeNode155})
        Dim TreeNode157 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Backups")
        Dim TreeNode158 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import")
        Dim TreeNode159 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Export")
        Dim TreeNode160 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode161 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode162 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode163 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Quotes", New System.Windows.Forms.TreeNode() {TreeNode160, TreeNode161, TreeNode162})
        Dim TreeNode164 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add")
        Dim TreeNode165 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit")
        Dim TreeNode166 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete")
        Dim TreeNode167 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("EDI Connections", New System.Windows.Forms.TreeNode() {TreeNode164, TreeNode165, TreeNode166})
        Dim TreeNode168 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Admin", New System.Windows.Forms.TreeNode() {TreeNode141, TreeNode143, TreeNode147, TreeNode151, TreeNode152, TreeNode156, TreeNode157, TreeNode158, TreeNode159, TreeNode163, TreeNode167})
        Dim TreeNode169 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("About")
        Dim TreeNode170 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Registration")
        Dim TreeNode171 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Remote Assistance")
        Dim TreeNode172 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Check for Updates")
        Dim TreeNode173 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Help", New System.Windows.Forms.TreeNode() {TreeNode169, TreeNode170, TreeNode171, TreeNode172})
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions3 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim ButtonImageOptions4 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControlUsers = New DevExpress.XtraLayout.LayoutControl()
        Me.cmdClearImage = New DevExpress.XtraEditors.SimpleButton()
        Me.tvwSecurityProfile = New System.Windows.Forms.TreeView()
        Me.cmdLoadImage = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgSecurity = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSecurityProfile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgGeneral = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgUserPic = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceImage = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgUserDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tmrGo = New System.Windows.Forms.Timer(Me.components)
        Me.cdlFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        Me.lupSecurityTemplate = New Phoenix.phxLookupEdit()
        Me.picUserImage = New DevExpress.XtraEditors.PictureEdit()
        Me.txtFullName = New DevExpress.XtraEditors.TextEdit()
        Me.txtLastName = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirstName = New DevExpress.XtraEditors.TextEdit()
        Me.txtMiddleName = New DevExpress.XtraEditors.TextEdit()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtConfirmPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtCloudWindowsUserName = New DevExpress.XtraEditors.TextEdit()
        Me.ckUseWindowsLogin = New DevExpress.XtraEditors.CheckEdit()
        Me.ckDBA = New DevExpress.XtraEditors.CheckEdit()
        Me.lupQCODE = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtEmail = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtMobile = New DevExpress.XtraEditors.TextEdit()
        Me.txtPin = New DevExpress.XtraEditors.TextEdit()
        Me.ckUserMustChangePW = New DevExpress.XtraEditors.CheckEdit()
        Me.dtpInviteExpires = New DevExpress.XtraEditors.DateEdit()
        Me.txtInitialQCode = New DevExpress.XtraEditors.TextEdit()
        Me.dtpInvitedOn = New DevExpress.XtraEditors.DateEdit()
        Me.txtInvitedBy = New DevExpress.XtraEditors.TextEdit()
        Me.optStatus = New DevExpress.XtraEditors.RadioGroup()
        Me.dtpDisableOn = New DevExpress.XtraEditors.DateEdit()
        Me.dtpFirstLogin = New DevExpress.XtraEditors.DateEdit()
        Me.dtpUserAccountExpires = New DevExpress.XtraEditors.DateEdit()
        Me.dtpLastLogin = New DevExpress.XtraEditors.DateEdit()
        Me.optAccountStatus = New DevExpress.XtraEditors.RadioGroup()
        Me.lciLupSecurityTemplate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDBA = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLastName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFirstName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMiddleName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFullName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciConfirmPassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEmail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMobile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCloudWindowsUserName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSecurityPin = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUserMustChangePW = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMasterUserAccountExpires = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAccountStatus = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciQCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciImage = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInviteQCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciStatus = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInviteDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInviteExpires = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInitialLogin = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLastLogin = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUserExpires = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInvitedBy = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControlUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlUsers.SuspendLayout()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecurityProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgUserPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgUserDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupSecurityTemplate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUserImage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFullName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfirmPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCloudWindowsUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUseWindowsLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckDBA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupQCODE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUserMustChangePW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInviteExpires.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInviteExpires.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInitialQCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInvitedOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInvitedOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvitedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDisableOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDisableOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFirstLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFirstLogin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpUserAccountExpires.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpUserAccountExpires.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastLogin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optAccountStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLupSecurityTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDBA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFullName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConfirmPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCloudWindowsUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecurityPin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUserMustChangePW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMasterUserAccountExpires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAccountStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInviteQCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInviteDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInviteExpires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInitialLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUserExpires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInvitedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlUsers
        '
        Me.LayoutControlUsers.Controls.Add(Me.cmdAdd)
        Me.LayoutControlUsers.Controls.Add(Me.cmdDelete)
        Me.LayoutControlUsers.Controls.Add(Me.cmdSave)
        Me.LayoutControlUsers.Controls.Add(Me.cmdClearImage)
        Me.LayoutControlUsers.Controls.Add(Me.lupSecurityTemplate)
        Me.LayoutControlUsers.Controls.Add(Me.tvwSecurityProfile)
        Me.LayoutControlUsers.Controls.Add(Me.picUserImage)
        Me.LayoutControlUsers.Controls.Add(Me.txtFullName)
        Me.LayoutControlUsers.Controls.Add(Me.txtLastName)
        Me.LayoutControlUsers.Controls.Add(Me.txtFirstName)
        Me.LayoutControlUsers.Controls.Add(Me.txtMiddleName)
        Me.LayoutControlUsers.Controls.Add(Me.txtPassword)
        Me.LayoutControlUsers.Controls.Add(Me.txtConfirmPassword)
        Me.LayoutControlUsers.Controls.Add(Me.txtCloudWindowsUserName)
        Me.LayoutControlUsers.Controls.Add(Me.cmdLoadImage)
        Me.LayoutControlUsers.Controls.Add(Me.ckUseWindowsLogin)
        Me.LayoutControlUsers.Controls.Add(Me.ckDBA)
        Me.LayoutControlUsers.Controls.Add(Me.lupQCODE)
        Me.LayoutControlUsers.Controls.Add(Me.txtEmail)
        Me.LayoutControlUsers.Controls.Add(Me.txtMobile)
        Me.LayoutControlUsers.Controls.Add(Me.txtPin)
        Me.LayoutControlUsers.Controls.Add(Me.ckUserMustChangePW)
        Me.LayoutControlUsers.Controls.Add(Me.dtpInviteExpires)
        Me.LayoutControlUsers.Controls.Add(Me.txtInitialQCode)
        Me.LayoutControlUsers.Controls.Add(Me.dtpInvitedOn)
        Me.LayoutControlUsers.Controls.Add(Me.txtInvitedBy)
        Me.LayoutControlUsers.Controls.Add(Me.optStatus)
        Me.LayoutControlUsers.Controls.Add(Me.dtpDisableOn)
        Me.LayoutControlUsers.Controls.Add(Me.dtpFirstLogin)
        Me.LayoutControlUsers.Controls.Add(Me.dtpUserAccountExpires)
        Me.LayoutControlUsers.Controls.Add(Me.dtpLastLogin)
        Me.LayoutControlUsers.Controls.Add(Me.optAccountStatus)
        Me.LayoutControlUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlUsers.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlUsers.Name = "LayoutControlUsers"
        Me.LayoutControlUsers.Root = Me.Root
        Me.LayoutControlUsers.Size = New System.Drawing.Size(912, 751)
        Me.LayoutControlUsers.TabIndex = 3
        Me.LayoutControlUsers.Text = "LayoutControl1"
        '
        'cmdClearImage
        '
        Me.cmdClearImage.Location = New System.Drawing.Point(692, 270)
        Me.cmdClearImage.Name = "cmdClearImage"
        Me.cmdClearImage.Size = New System.Drawing.Size(86, 22)
        Me.cmdClearImage.StyleController = Me.LayoutControlUsers
        Me.cmdClearImage.TabIndex = 269
        Me.cmdClearImage.Text = "Clear Image"
        '
        'tvwSecurityProfile
        '
        Me.tvwSecurityProfile.CheckBoxes = True
        Me.tvwSecurityProfile.Location = New System.Drawing.Point(126, 462)
        Me.tvwSecurityProfile.Name = "tvwSecurityProfile"
        TreeNode1.Name = "Node7"
        TreeNode1.Text = "Add"
        TreeNode2.Name = "Node8"
        TreeNode2.Text = "Edit"
        TreeNode3.Name = "Node9"
        TreeNode3.Text = "Delete"
        TreeNode4.Name = "nodeSchedule"
        TreeNode4.Tag = "frmSchedule"
        TreeNode4.Text = "Schedule"
        TreeNode5.Name = "Node11"
        TreeNode5.Text = "Add"
        TreeNode6.Name = "Node12"
        TreeNode6.Text = "Edit"
        TreeNode7.Name = "Node13"
        TreeNode7.Text = "Delete"
        TreeNode8.Name = "nodeResources"
        TreeNode8.Tag = "frmResources"
        TreeNode8.Text = "Resources"
        TreeNode9.Name = "Node59"
        TreeNode9.Text = "Add"
        TreeNode10.Name = "Node60"
        TreeNode10.Text = "Edit"
        TreeNode11.Name = "Node61"
        TreeNode11.Text = "Delete"
        TreeNode12.Name = "nodeAppointmentType"
        TreeNode12.Tag = "frmApptTypes"
        TreeNode12.Text = "Appointment Type"
        TreeNode13.Name = "Node62"
        TreeNode13.Text = "Add"
        TreeNode14.Name = "Node63"
        TreeNode14.Text = "Edit"
        TreeNode15.Name = "Node64"
        TreeNode15.Text = "Delete"
        TreeNode16.Name = "nodeApptStatusCode"
        TreeNode16.Tag = "frmAppointmentStatusCodes"
        TreeNode16.Text = "Appointment Status Codes"
        TreeNode17.Name = "nodeMenuSchedule"
        TreeNode17.Tag = "ribSchedule"
        TreeNode17.Text = "Schedule"
        TreeNode18.Name = "Node29"
        TreeNode18.Text = "Add"
        TreeNode19.Name = "Node30"
        TreeNode19.Text = "Edit"
        TreeNode20.Name = "Node31"
        TreeNode20.Text = "Delete"
        TreeNode21.Name = "nodePatients"
        TreeNode21.Tag = "frmPatient"
        TreeNode21.Text = "Patients"
        TreeNode22.Name = "Node32"
        TreeNode22.Text = "Add"
        TreeNode23.Name = "Node33"
        TreeNode23.Text = "Edit"
        TreeNode24.Name = "Node34"
        TreeNode24.Text = "Delete"
        TreeNode25.Name = "nodeGuarantors"
        TreeNode25.Tag = "frmGuarantor"
        TreeNode25.Text = "Guarantors"
        TreeNode26.Name = "Node35"
        TreeNode26.Text = "Add"
        TreeNode27.Name = "Node36"
        TreeNode27.Text = "Edit"
        TreeNode28.Name = "Node37"
        TreeNode28.Text = "Delete"
        TreeNode29.Name = "nodeCheckEligibility"
        TreeNode29.Tag = "frmEligibility"
        TreeNode29.Text = "Check Eligibility"
        TreeNode30.Name = "Node38"
        TreeNode30.Text = "Add"
        TreeNode31.Name = "Node39"
        TreeNode31.Text = "Edit"
        TreeNode32.Name = "Node40"
        TreeNode32.Text = "Delete"
        TreeNode33.Name = "nodeViewPastEligibility"
        TreeNode33.Tag = "frmViewEligibility"
        TreeNode33.Text = "View Past Results"
        TreeNode34.Name = "Node22"
        TreeNode34.Text = "Add"
        TreeNode35.Name = "Node41"
        TreeNode35.Text = "Edit"
        TreeNode36.Name = "Node42"
        TreeNode36.Text = "Delete"
        TreeNode37.Name = "nodePatientNotes"
        TreeNode37.Tag = "frmPatientNotes"
        TreeNode37.Text = "Patient Notes"
        TreeNode38.Name = "Node43"
        TreeNode38.Text = "Add"
        TreeNode39.Name = "Node44"
        TreeNode39.Text = "Edit"
        TreeNode40.Name = "Node45"
        TreeNode40.Text = "Delete"
        TreeNode41.Name = "nodeDefaultPatient"
        TreeNode41.Tag = "frmDefaultPatient"
        TreeNode41.Text = "Default Patient"
        TreeNode42.Name = "Node46"
        TreeNode42.Text = "Add"
        TreeNode43.Name = "Node47"
        TreeNode43.Text = "Edit"
        TreeNode44.Name = "Node48"
        TreeNode44.Text = "Delete"
        TreeNode45.Name = "nodeMergePatients"
        TreeNode45.Tag = "frmMergePatients"
        TreeNode45.Text = "Merge Patients"
        TreeNode46.Name = "nodeArchivePatients"
        TreeNode46.Tag = "frmArchivePatients"
        TreeNode46.Text = "Archive Patients"
        TreeNode47.Name = "Node50"
        TreeNode47.Text = "Add"
        TreeNode48.Name = "Node51"
        TreeNode48.Text = "Edit"
        TreeNode49.Name = "Node52"
        TreeNode49.Text = "Delete"
        TreeNode50.Name = "nodePatientCategories"
        TreeNode50.Tag = "frmPatCat"
        TreeNode50.Text = "Patient Categories"
        TreeNode51.Name = "Node53"
        TreeNode51.Text = "Add"
        TreeNode52.Name = "Node54"
        TreeNode52.Text = "Edit"
        TreeNode53.Name = "Node55"
        TreeNode53.Text = "Delete"
        TreeNode54.Name = "nodeWarningCodes"
        TreeNode54.Tag = "frmWarnings"
        TreeNode54.Text = "Warning Codes"
        TreeNode55.Name = "Node56"
        TreeNode55.Text = "Add"
        TreeNode56.Name = "Node57"
        TreeNode56.Text = "Edit"
        TreeNode57.Name = "Node58"
        TreeNode57.Text = "Delete"
        TreeNode58.Name = "nodeWorkStatus"
        TreeNode58.Tag = "frmWorkStatus"
        TreeNode58.Text = "Work Status"
        TreeNode59.Name = "nodeMenuPatients"
        TreeNode59.Tag = "ribPatients"
        TreeNode59.Text = "Patients"
        TreeNode60.Name = "Node82"
        TreeNode60.Text = "Add"
        TreeNode61.Name = "Node83"
        TreeNode61.Text = "Edit"
        TreeNode62.Name = "Node84"
        TreeNode62.Text = "Delete"
        TreeNode63.Name = "Node85"
        TreeNode63.Tag = "16"
        TreeNode63.Text = "Critical Edits"
        TreeNode64.Name = "nodeChargesAndPayments"
        TreeNode64.Tag = "frmBilling"
        TreeNode64.Text = "Billing"
        TreeNode65.Name = "Node86"
        TreeNode65.Text = "Add"
        TreeNode66.Name = "Node87"
        TreeNode66.Text = "Edit"
        TreeNode67.Name = "Node88"
        TreeNode67.Text = "Delete"
        TreeNode68.Name = "nodeTaskManager"
        TreeNode68.Tag = "frmTaskCenter"
        TreeNode68.Text = "Task Center"
        TreeNode69.Name = "nodeTransmitClaims"
        TreeNode69.Tag = "frmTransmitClaims"
        TreeNode69.Text = "Transmit Claims"
        TreeNode70.Name = "Node89"
        TreeNode70.Tag = "16"
        TreeNode70.Text = "Post"
        TreeNode71.Name = "Node90"
        TreeNode71.Tag = "32"
        TreeNode71.Text = "Post Multiple"
        TreeNode72.Name = "Node91"
        TreeNode72.Tag = "64"
        TreeNode72.Text = "Unpost"
        TreeNode73.Name = "nodeAutopost"
        TreeNode73.Tag = "frmERAAutoPost"
        TreeNode73.Text = "Autopost ERAs"
        TreeNode74.Name = "Node92"
        TreeNode74.Text = "Add"
        TreeNode75.Name = "Node93"
        TreeNode75.Text = "Edit"
        TreeNode76.Name = "Node94"
        TreeNode76.Text = "Delete"
        TreeNode77.Name = "nodeERAReasonCodes"
        TreeNode77.Tag = "frmERAReasonCodes"
        TreeNode77.Text = "ERA Reason Codes"
        TreeNode78.Name = "Node95"
        TreeNode78.Text = "Add"
        TreeNode79.Name = "Node96"
        TreeNode79.Text = "Edit"
        TreeNode80.Name = "Node97"
        TreeNode80.Text = "Delete"
        TreeNode81.Name = "nodeTransactionCodes"
        TreeNode81.Tag = "frmTransactionCodes"
        TreeNode81.Text = "Transaction Codes"
        TreeNode82.Name = "Node98"
        TreeNode82.Text = "Add"
        TreeNode83.Name = "Node99"
        TreeNode83.Text = "Edit"
        TreeNode84.Name = "Node100"
        TreeNode84.Text = "Delete"
        TreeNode85.Name = "nodeDiagnosisCodes"
        TreeNode85.Tag = "frmDiagnosisCodes"
        TreeNode85.Text = "Diagnosis Codes"
        TreeNode86.Name = "Node101"
        TreeNode86.Text = "Add"
        TreeNode87.Name = "Node102"
        TreeNode87.Text = "Edit"
        TreeNode88.Name = "Node103"
        TreeNode88.Text = "Delete"
        TreeNode89.Name = "nodeFeeSchedules"
        TreeNode89.Tag = "frmFeeSchedules"
        TreeNode89.Text = "Fee Schedules"
        TreeNode90.Name = "Node104"
        TreeNode90.Text = "Add"
        TreeNode91.Name = "Node105"
        TreeNode91.Text = "Edit"
        TreeNode92.Name = "Node106"
        TreeNode92.Text = "Delete"
        TreeNode93.Name = "nodeBillingPicklists"
        TreeNode93.Tag = "frmBillingPicklists"
        TreeNode93.Text = "Billing Picklists"
        TreeNode94.Name = "Node107"
        TreeNode94.Text = "Add"
        TreeNode95.Name = "Node108"
        TreeNode95.Text = "Edit"
        TreeNode96.Name = "Node109"
        TreeNode96.Text = "Delete"
        TreeNode97.Name = "nodeProviders"
        TreeNode97.Tag = "frmProvider"
        TreeNode97.Text = "Providers"
        TreeNode98.Name = "Node110"
        TreeNode98.Text = "Add"
        TreeNode99.Name = "Node111"
        TreeNode99.Text = "Edit"
        TreeNode100.Name = "Node112"
        TreeNode100.Text = "Delete"
        TreeNode101.Name = "nodeInsurance"
        TreeNode101.Tag = "frmInsurance"
        TreeNode101.Text = "Insurance"
        TreeNode102.Name = "Node113"
        TreeNode102.Text = "Add"
        TreeNode103.Name = "Node114"
        TreeNode103.Text = "Edit"
        TreeNode104.Name = "Node115"
        TreeNode104.Text = "Delete"
        TreeNode105.Name = "nodeReferringProviders"
        TreeNode105.Tag = "frmReferringProviders"
        TreeNode105.Text = "Referring Providers"
        TreeNode106.Name = "Node116"
        TreeNode106.Text = "Add"
        TreeNode107.Name = "Node117"
        TreeNode107.Text = "Edit"
        TreeNode108.Name = "Node118"
        TreeNode108.Text = "Delete"
        TreeNode109.Name = "nodeFacilities"
        TreeNode109.Tag = "frmFacilities"
        TreeNode109.Text = "Facilities"
        TreeNode110.Name = "Node119"
        TreeNode110.Text = "Add"
        TreeNode111.Name = "Node120"
        TreeNode111.Text = "Edit"
        TreeNode112.Name = "Node121"
        TreeNode112.Text = "Delete"
        TreeNode113.Name = "nodeAttorneys"
        TreeNode113.Tag = "frmAttorneys"
        TreeNode113.Text = "Attorneys"
        TreeNode114.Name = "Node122"
        TreeNode114.Text = "Add"
        TreeNode115.Name = "Node123"
        TreeNode115.Text = "Edit"
        TreeNode116.Name = "Node124"
        TreeNode116.Text = "Delete"
        TreeNode117.Name = "nodeEmployers"
        TreeNode117.Tag = "frmEmployers"
        TreeNode117.Text = "Employers"
        TreeNode118.Name = "Node125"
        TreeNode118.Text = "Add"
        TreeNode119.Name = "Node126"
        TreeNode119.Text = "Edit"
        TreeNode120.Name = "Node127"
        TreeNode120.Text = "Delete"
        TreeNode121.Name = "nodeOtherAddresses"
        TreeNode121.Tag = "frmOtherAddresses"
        TreeNode121.Text = "Other Addresses"
        TreeNode122.Name = "Node128"
        TreeNode122.Text = "Edit"
        TreeNode123.Name = "nodePractice"
        TreeNode123.Tag = "frmPractice"
        TreeNode123.Text = "Practice"
        TreeNode124.Name = "nodeMenuBilling"
        TreeNode124.Tag = "ribBilling"
        TreeNode124.Text = "Billing"
        TreeNode125.Name = "nodeAllReports"
        TreeNode125.Tag = "frmAllReports"
        TreeNode125.Text = "All Reports"
        TreeNode126.Name = "Node135"
        TreeNode126.Text = "Add"
        TreeNode127.Name = "Node136"
        TreeNode127.Text = "Edit"
        TreeNode128.Name = "Node137"
        TreeNode128.Text = "Delete"
        TreeNode129.Name = "nodeReportDesigner"
        TreeNode129.Tag = "frmReportDesigner"
        TreeNode129.Text = "Report Designer"
        TreeNode130.Name = "Node138"
        TreeNode130.Text = "Add"
        TreeNode131.Name = "Node139"
        TreeNode131.Text = "Edit"
        TreeNode132.Name = "Node140"
        TreeNode132.Text = "Delete"
        TreeNode133.Name = "nodeFileMaker"
        TreeNode133.Tag = "frmFileMaker"
        TreeNode133.Text = "File Maker"
        TreeNode134.Name = "Node141"
        TreeNode134.Text = "Add"
        TreeNode135.Name = "Node142"
        TreeNode135.Text = "Edit"
        TreeNode136.Name = "Node143"
        TreeNode136.Text = "Delete"
        TreeNode137.Name = "nodeTableMaker"
        TreeNode137.Tag = "frmTableMaker"
        TreeNode137.Text = "Table Maker"
        TreeNode138.Name = "nodeSpreadsheets"
        TreeNode138.Tag = "frmSpreadsheet"
        TreeNode138.Text = "Spreadsheets"
        TreeNode139.Name = "nodeMenuReports"
        TreeNode139.Tag = "ribReports"
        TreeNode139.Text = "Reports"
        TreeNode140.Name = "Node154"
        TreeNode140.Text = "Edit"
        TreeNode141.Name = "nodePreferences"
        TreeNode141.Tag = "frmPreferences"
        TreeNode141.Text = "Preferences"
        TreeNode142.Name = "Node155"
        TreeNode142.Text = "Edit"
        TreeNode143.Name = "nodeUserPreferences"
        TreeNode143.Tag = "frmUserPreferences"
        TreeNode143.Text = "User Preferences"
        TreeNode144.Name = "Node156"
        TreeNode144.Text = "Add"
        TreeNode145.Name = "Node157"
        TreeNode145.Text = "Edit"
        TreeNode146.Name = "Node158"
        TreeNode146.Text = "Delete"
        TreeNode147.Name = "nodeUsers"
        TreeNode147.Tag = "frmUsers"
        TreeNode147.Text = "Users"
        TreeNode148.Name = "Node159"
        TreeNode148.Text = "Add"
        TreeNode149.Name = "Node160"
        TreeNode149.Text = "Edit"
        TreeNode150.Name = "Node161"
        TreeNode150.Text = "Delete"
        TreeNode151.Name = "nodeSecurityTemplates"
        TreeNode151.Tag = "frmUserSecurityTemplates"
        TreeNode151.Text = "User Security Templates"
        TreeNode152.Name = "nodeChangePassword"
        TreeNode152.Tag = "frmChangePassword"
        TreeNode152.Text = "Change Password"
        TreeNode153.Name = "Node162"
        TreeNode153.Text = "Add"
        TreeNode154.Name = "Node163"
        TreeNode154.Text = "Edit"
        TreeNode155.Name = "Node164"
        TreeNode155.Text = "Delete"
        TreeNode156.Name = "nodeCustomFields"
        TreeNode156.Tag = "frmCustomFields"
        TreeNode156.Text = "Custom Fields"
        TreeNode157.Name = "nodeBackups"
        TreeNode157.Tag = "frmBackups"
        TreeNode157.Text = "Backups"
        TreeNode158.Name = "nodeImport"
        TreeNode158.Tag = "frmImport"
        TreeNode158.Text = "Import"
        TreeNode159.Name = "nodeExport"
        TreeNode159.Tag = "frmExport"
        TreeNode159.Text = "Export"
        TreeNode160.Name = "Node165"
        TreeNode160.Text = "Add"
        TreeNode161.Name = "Node166"
        TreeNode161.Text = "Edit"
        TreeNode162.Name = "Node167"
        TreeNode162.Text = "Delete"
        TreeNode163.Name = "nodeQuotes"
        TreeNode163.Tag = "frmQuotes"
        TreeNode163.Text = "Quotes"
        TreeNode164.Name = "Node168"
        TreeNode164.Text = "Add"
        TreeNode165.Name = "Node169"
        TreeNode165.Text = "Edit"
        TreeNode166.Name = "Node170"
        TreeNode166.Text = "Delete"
        TreeNode167.Name = "nodeEDIConnections"
        TreeNode167.Tag = "frmEDIConnection"
        TreeNode167.Text = "EDI Connections"
        TreeNode168.Name = "nodeMenuAdmin"
        TreeNode168.Tag = "ribAdmin"
        TreeNode168.Text = "Admin"
        TreeNode169.Name = "nodeAbout"
        TreeNode169.Tag = "frmAbout"
        TreeNode169.Text = "About"
        TreeNode170.Name = "nodeRegistration"
        TreeNode170.Tag = "frmRegistration"
        TreeNode170.Text = "Registration"
        TreeNode171.Name = "nodeRemoteAssistance"
        TreeNode171.Tag = "frmRemoteAssistance"
        TreeNode171.Text = "Remote Assistance"
        TreeNode172.Name = "nodeCheckForUpdates"
        TreeNode172.Tag = "frmCheckForUpdates"
        TreeNode172.Text = "Check for Updates"
        TreeNode173.Name = "nodeMenuHelp"
        TreeNode173.Tag = "ribHelp"
        TreeNode173.Text = "Help"
        Me.tvwSecurityProfile.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode17, TreeNode59, TreeNode124, TreeNode139, TreeNode168, TreeNode173})
        Me.tvwSecurityProfile.Size = New System.Drawing.Size(762, 265)
        Me.tvwSecurityProfile.TabIndex = 248
        '
        'cmdLoadImage
        '
        Me.cmdLoadImage.Location = New System.Drawing.Point(782, 270)
        Me.cmdLoadImage.Name = "cmdLoadImage"
        Me.cmdLoadImage.Size = New System.Drawing.Size(106, 22)
        Me.cmdLoadImage.StyleController = Me.LayoutControlUsers
        Me.cmdLoadImage.TabIndex = 252
        Me.cmdLoadImage.TabStop = False
        Me.cmdLoadImage.Text = "Load Image"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgSecurity, Me.lcgGeneral, Me.lciQCode, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.lcgUserPic, Me.EmptySpaceItem1, Me.lcgUserDetails})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(912, 751)
        Me.Root.TextVisible = False
        '
        'lcgSecurity
        '
        Me.lcgSecurity.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Select All", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Select None", True, ButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Expand All", True, ButtonImageOptions3, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Expand None", True, ButtonImageOptions4, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgSecurity.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgSecurity.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSecurityProfile, Me.lciLupSecurityTemplate, Me.lciDBA})
        Me.lcgSecurity.Location = New System.Drawing.Point(0, 392)
        Me.lcgSecurity.Name = "lcgSecurity"
        Me.lcgSecurity.Size = New System.Drawing.Size(892, 339)
        Me.lcgSecurity.Text = "Security"
        '
        'lciSecurityProfile
        '
        Me.lciSecurityProfile.Control = Me.tvwSecurityProfile
        Me.lciSecurityProfile.Location = New System.Drawing.Point(0, 24)
        Me.lciSecurityProfile.MinSize = New System.Drawing.Size(156, 180)
        Me.lciSecurityProfile.Name = "lciSecurityProfile"
        Me.lciSecurityProfile.Size = New System.Drawing.Size(868, 269)
        Me.lciSecurityProfile.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciSecurityProfile.Text = "Security Profile"
        Me.lciSecurityProfile.TextSize = New System.Drawing.Size(98, 13)
        '
        'lcgGeneral
        '
        Me.lcgGeneral.AppearanceGroup.ForeColor = System.Drawing.Color.Black
        Me.lcgGeneral.AppearanceGroup.Options.UseForeColor = True
        Me.lcgGeneral.AppearanceItemCaption.ForeColor = System.Drawing.Color.Black
        Me.lcgGeneral.AppearanceItemCaption.Options.UseForeColor = True
        Me.lcgGeneral.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciLastName, Me.lciFirstName, Me.lciMiddleName, Me.lciFullName, Me.lciPassword, Me.lciConfirmPassword, Me.LayoutControlItem1, Me.lciEmail, Me.lciMobile, Me.lciCloudWindowsUserName, Me.lciSecurityPin, Me.lciUserMustChangePW, Me.lciMasterUserAccountExpires, Me.lciAccountStatus})
        Me.lcgGeneral.Location = New System.Drawing.Point(0, 26)
        Me.lcgGeneral.Name = "lcgGeneral"
        Me.lcgGeneral.Size = New System.Drawing.Size(668, 219)
        Me.lcgGeneral.Text = "General Information"
        '
        'lcgUserPic
        '
        Me.lcgUserPic.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciImage, Me.LayoutControlItem2, Me.LayoutControlItem7, Me.EmptySpaceImage})
        Me.lcgUserPic.Location = New System.Drawing.Point(668, 26)
        Me.lcgUserPic.Name = "lcgUserPic"
        Me.lcgUserPic.Size = New System.Drawing.Size(224, 366)
        Me.lcgUserPic.Text = "User Picture"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cmdClearImage
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 200)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(90, 26)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.cmdLoadImage
        Me.LayoutControlItem7.Location = New System.Drawing.Point(90, 200)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(110, 26)
        Me.LayoutControlItem7.TextVisible = False
        '
        'EmptySpaceImage
        '
        Me.EmptySpaceImage.Location = New System.Drawing.Point(0, 226)
        Me.EmptySpaceImage.Name = "EmptySpaceImage"
        Me.EmptySpaceImage.Size = New System.Drawing.Size(200, 96)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(241, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(348, 26)
        '
        'lcgUserDetails
        '
        Me.lcgUserDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciInviteQCode, Me.lciStatus, Me.lciInviteDate, Me.lciInviteExpires, Me.lciInitialLogin, Me.lciLastLogin, Me.lciUserExpires, Me.lciInvitedBy})
        Me.lcgUserDetails.Location = New System.Drawing.Point(0, 245)
        Me.lcgUserDetails.Name = "lcgUserDetails"
        Me.lcgUserDetails.Size = New System.Drawing.Size(668, 147)
        Me.lcgUserDetails.Text = "User Details for This Practice"
        '
        'tmrGo
        '
        Me.tmrGo.Interval = 5
        '
        'cmdAdd
        '
        Me.cmdAdd.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.cmdAdd.Appearance.Options.UseBorderColor = True
        Me.cmdAdd.ImageOptions.Image = My.Resources.Resources.Add16
        Me.cmdAdd.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmdAdd.Location = New System.Drawing.Point(601, 12)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdAdd.Size = New System.Drawing.Size(102, 22)
        Me.cmdAdd.StyleController = Me.LayoutControlUsers
        Me.cmdAdd.TabIndex = 272
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.Text = "Add"
        '
        'cmdDelete
        '
        Me.cmdDelete.ImageOptions.Image = My.Resources.Resources.Delete16
        Me.cmdDelete.Location = New System.Drawing.Point(707, 12)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdDelete.Size = New System.Drawing.Size(92, 22)
        Me.cmdDelete.StyleController = Me.LayoutControlUsers
        Me.cmdDelete.TabIndex = 271
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "Delete"
        '
        'cmdSave
        '
        Me.cmdSave.Appearance.Options.UseTextOptions = True
        Me.cmdSave.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdSave.ImageOptions.Image = My.Resources.Resources.Save16
        Me.cmdSave.Location = New System.Drawing.Point(803, 12)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdSave.Size = New System.Drawing.Size(97, 22)
        Me.cmdSave.StyleController = Me.LayoutControlUsers
        Me.cmdSave.TabIndex = 273
        Me.cmdSave.TabStop = False
        Me.cmdSave.Text = "Save"
        '
        'lupSecurityTemplate
        '
        Me.lupSecurityTemplate.EditValue = ""
        Me.lupSecurityTemplate.Location = New System.Drawing.Point(126, 438)
        Me.lupSecurityTemplate.Name = "lupSecurityTemplate"
        Me.lupSecurityTemplate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupSecurityTemplate.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lupSecurityTemplate.Properties.NullText = ""
        Me.lupSecurityTemplate.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupSecurityTemplate.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupSecurityTemplate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupSecurityTemplate.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupSecurityTemplate.ShowEditButton = False
        Me.lupSecurityTemplate.ShowInsertButton = False
        Me.lupSecurityTemplate.Size = New System.Drawing.Size(328, 20)
        Me.lupSecurityTemplate.StyleController = Me.LayoutControlUsers
        Me.lupSecurityTemplate.TabIndex = 263
        '
        'picUserImage
        '
        Me.picUserImage.Location = New System.Drawing.Point(692, 70)
        Me.picUserImage.Name = "picUserImage"
        Me.picUserImage.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.picUserImage.Size = New System.Drawing.Size(196, 196)
        Me.picUserImage.StyleController = Me.LayoutControlUsers
        Me.picUserImage.TabIndex = 9
        '
        'txtFullName
        '
        Me.txtFullName.EnterMoveNextControl = True
        Me.txtFullName.Location = New System.Drawing.Point(126, 94)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(352, 20)
        Me.txtFullName.StyleController = Me.LayoutControlUsers
        Me.txtFullName.TabIndex = 4
        '
        'txtLastName
        '
        Me.txtLastName.EnterMoveNextControl = True
        Me.txtLastName.Location = New System.Drawing.Point(126, 70)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(151, 20)
        Me.txtLastName.StyleController = Me.LayoutControlUsers
        Me.txtLastName.TabIndex = 5
        '
        'txtFirstName
        '
        Me.txtFirstName.EnterMoveNextControl = True
        Me.txtFirstName.Location = New System.Drawing.Point(337, 70)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(172, 20)
        Me.txtFirstName.StyleController = Me.LayoutControlUsers
        Me.txtFirstName.TabIndex = 6
        '
        'txtMiddleName
        '
        Me.txtMiddleName.EnterMoveNextControl = True
        Me.txtMiddleName.Location = New System.Drawing.Point(548, 70)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(116, 20)
        Me.txtMiddleName.StyleController = Me.LayoutControlUsers
        Me.txtMiddleName.TabIndex = 6
        '
        'txtPassword
        '
        Me.txtPassword.EnterMoveNextControl = True
        Me.txtPassword.Location = New System.Drawing.Point(126, 142)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(210, 20)
        Me.txtPassword.StyleController = Me.LayoutControlUsers
        Me.txtPassword.TabIndex = 7
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.EnterMoveNextControl = True
        Me.txtConfirmPassword.Location = New System.Drawing.Point(442, 142)
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.Size = New System.Drawing.Size(222, 20)
        Me.txtConfirmPassword.StyleController = Me.LayoutControlUsers
        Me.txtConfirmPassword.TabIndex = 7
        '
        'txtCloudWindowsUserName
        '
        Me.txtCloudWindowsUserName.EnterMoveNextControl = True
        Me.txtCloudWindowsUserName.Location = New System.Drawing.Point(442, 190)
        Me.txtCloudWindowsUserName.Name = "txtCloudWindowsUserName"
        Me.txtCloudWindowsUserName.Size = New System.Drawing.Size(222, 20)
        Me.txtCloudWindowsUserName.StyleController = Me.LayoutControlUsers
        Me.txtCloudWindowsUserName.TabIndex = 250
        '
        'ckUseWindowsLogin
        '
        Me.ckUseWindowsLogin.EnterMoveNextControl = True
        Me.ckUseWindowsLogin.Location = New System.Drawing.Point(24, 190)
        Me.ckUseWindowsLogin.Name = "ckUseWindowsLogin"
        Me.ckUseWindowsLogin.Properties.Caption = "Skip Password and Use Windows Login Only"
        Me.ckUseWindowsLogin.Size = New System.Drawing.Size(312, 20)
        Me.ckUseWindowsLogin.StyleController = Me.LayoutControlUsers
        Me.ckUseWindowsLogin.TabIndex = 262
        '
        'ckDBA
        '
        Me.ckDBA.Location = New System.Drawing.Point(458, 438)
        Me.ckDBA.Name = "ckDBA"
        Me.ckDBA.Properties.Caption = "This user has administrative permission to this practice"
        Me.ckDBA.Size = New System.Drawing.Size(430, 20)
        Me.ckDBA.StyleController = Me.LayoutControlUsers
        Me.ckDBA.TabIndex = 270
        '
        'lupQCODE
        '
        Me.lupQCODE.EnterMoveNextControl = True
        Me.lupQCODE.Location = New System.Drawing.Point(114, 12)
        Me.lupQCODE.MaximumSize = New System.Drawing.Size(0, 240)
        Me.lupQCODE.Name = "lupQCODE"
        Me.lupQCODE.Properties.AllowButtonNavigation = DevExpress.Utils.DefaultBoolean.[False]
        Me.lupQCODE.Properties.AllowMouseWheel = False
        Me.lupQCODE.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        EditorButtonImageOptions9.Image = My.Resources.Resources.Previous16
        EditorButtonImageOptions10.Image = My.Resources.Resources.First16
        EditorButtonImageOptions12.Image = My.Resources.Resources.Next16
        EditorButtonImageOptions13.Image = My.Resources.Resources.Last16
        Me.lupQCODE.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Previous", -1, True, True, True, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", "Previous", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "First", -1, True, True, True, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", "First", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "Lookup", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", "Lookup", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Next", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", "Next", Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Last", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", "Last", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.lupQCODE.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lupQCODE.Properties.NullText = ""
        Me.lupQCODE.Properties.PopupFormMinSize = New System.Drawing.Size(400, 0)
        Me.lupQCODE.Properties.PopupWidth = 400
        Me.lupQCODE.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupQCODE.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupQCODE.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupQCODE.Size = New System.Drawing.Size(135, 22)
        Me.lupQCODE.StyleController = Me.LayoutControlUsers
        Me.lupQCODE.TabIndex = 92
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(126, 118)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtEmail.Properties.MaxLength = 100
        Me.txtEmail.Size = New System.Drawing.Size(210, 20)
        Me.txtEmail.StyleController = Me.LayoutControlUsers
        Me.txtEmail.TabIndex = 262
        '
        'txtMobile
        '
        Me.txtMobile.EnterMoveNextControl = True
        Me.txtMobile.Location = New System.Drawing.Point(442, 118)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtMobile.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtMobile.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtMobile.Properties.UseMaskAsDisplayFormat = True
        Me.txtMobile.Size = New System.Drawing.Size(222, 20)
        Me.txtMobile.StyleController = Me.LayoutControlUsers
        Me.txtMobile.TabIndex = 261
        Me.txtMobile.Tag = "PATIENT|HOME_PHONE"
        '
        'txtPin
        '
        Me.txtPin.EnterMoveNextControl = True
        Me.txtPin.Location = New System.Drawing.Point(584, 94)
        Me.txtPin.Name = "txtPin"
        Me.txtPin.Properties.MaxLength = 10
        Me.txtPin.Size = New System.Drawing.Size(80, 20)
        Me.txtPin.StyleController = Me.LayoutControlUsers
        Me.txtPin.TabIndex = 271
        '
        'ckUserMustChangePW
        '
        Me.ckUserMustChangePW.Location = New System.Drawing.Point(24, 166)
        Me.ckUserMustChangePW.Name = "ckUserMustChangePW"
        Me.ckUserMustChangePW.Properties.Caption = "User Must Change Password At Next Login"
        Me.ckUserMustChangePW.Size = New System.Drawing.Size(312, 20)
        Me.ckUserMustChangePW.StyleController = Me.LayoutControlUsers
        Me.ckUserMustChangePW.TabIndex = 275
        '
        'dtpInviteExpires
        '
        Me.dtpInviteExpires.EditValue = Nothing
        Me.dtpInviteExpires.Location = New System.Drawing.Point(430, 344)
        Me.dtpInviteExpires.Name = "dtpInviteExpires"
        Me.dtpInviteExpires.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpInviteExpires.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpInviteExpires.Size = New System.Drawing.Size(234, 20)
        Me.dtpInviteExpires.StyleController = Me.LayoutControlUsers
        Me.dtpInviteExpires.TabIndex = 276
        '
        'txtInitialQCode
        '
        Me.txtInitialQCode.Enabled = False
        Me.txtInitialQCode.Location = New System.Drawing.Point(126, 320)
        Me.txtInitialQCode.Name = "txtInitialQCode"
        Me.txtInitialQCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInitialQCode.Properties.MaxLength = 20
        Me.txtInitialQCode.Size = New System.Drawing.Size(198, 20)
        Me.txtInitialQCode.StyleController = Me.LayoutControlUsers
        Me.txtInitialQCode.TabIndex = 277
        '
        'dtpInvitedOn
        '
        Me.dtpInvitedOn.EditValue = Nothing
        Me.dtpInvitedOn.Location = New System.Drawing.Point(430, 320)
        Me.dtpInvitedOn.Name = "dtpInvitedOn"
        Me.dtpInvitedOn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpInvitedOn.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpInvitedOn.Properties.ReadOnly = True
        Me.dtpInvitedOn.Size = New System.Drawing.Size(151, 20)
        Me.dtpInvitedOn.StyleController = Me.LayoutControlUsers
        Me.dtpInvitedOn.TabIndex = 278
        '
        'txtInvitedBy
        '
        Me.txtInvitedBy.Location = New System.Drawing.Point(602, 320)
        Me.txtInvitedBy.Name = "txtInvitedBy"
        Me.txtInvitedBy.Properties.ReadOnly = True
        Me.txtInvitedBy.Size = New System.Drawing.Size(62, 20)
        Me.txtInvitedBy.StyleController = Me.LayoutControlUsers
        Me.txtInvitedBy.TabIndex = 281
        '
        'optStatus
        '
        Me.optStatus.EditValue = CType(1, Short)
        Me.optStatus.EnterMoveNextControl = True
        Me.optStatus.Location = New System.Drawing.Point(126, 289)
        Me.optStatus.Name = "optStatus"
        Me.optStatus.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "Invited"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Active"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "Expired"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "Inactive")})
        Me.optStatus.Size = New System.Drawing.Size(538, 27)
        Me.optStatus.StyleController = Me.LayoutControlUsers
        Me.optStatus.TabIndex = 282
        '
        'dtpDisableOn
        '
        Me.dtpDisableOn.EditValue = Nothing
        Me.dtpDisableOn.Location = New System.Drawing.Point(126, 344)
        Me.dtpDisableOn.Name = "dtpDisableOn"
        Me.dtpDisableOn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpDisableOn.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpDisableOn.Size = New System.Drawing.Size(198, 20)
        Me.dtpDisableOn.StyleController = Me.LayoutControlUsers
        Me.dtpDisableOn.TabIndex = 283
        '
        'dtpFirstLogin
        '
        Me.dtpFirstLogin.EditValue = Nothing
        Me.dtpFirstLogin.Enabled = False
        Me.dtpFirstLogin.Location = New System.Drawing.Point(126, 368)
        Me.dtpFirstLogin.Name = "dtpFirstLogin"
        Me.dtpFirstLogin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpFirstLogin.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpFirstLogin.Properties.MaskSettings.Set("mask", "G")
        Me.dtpFirstLogin.Properties.ReadOnly = True
        Me.dtpFirstLogin.Size = New System.Drawing.Size(198, 20)
        Me.dtpFirstLogin.StyleController = Me.LayoutControlUsers
        Me.dtpFirstLogin.TabIndex = 284
        '
        'dtpUserAccountExpires
        '
        Me.dtpUserAccountExpires.EditValue = Nothing
        Me.dtpUserAccountExpires.Location = New System.Drawing.Point(442, 166)
        Me.dtpUserAccountExpires.Name = "dtpUserAccountExpires"
        Me.dtpUserAccountExpires.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpUserAccountExpires.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpUserAccountExpires.Size = New System.Drawing.Size(222, 20)
        Me.dtpUserAccountExpires.StyleController = Me.LayoutControlUsers
        Me.dtpUserAccountExpires.TabIndex = 285
        '
        'dtpLastLogin
        '
        Me.dtpLastLogin.EditValue = Nothing
        Me.dtpLastLogin.Enabled = False
        Me.dtpLastLogin.Location = New System.Drawing.Point(430, 368)
        Me.dtpLastLogin.Name = "dtpLastLogin"
        Me.dtpLastLogin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpLastLogin.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtpLastLogin.Properties.MaskSettings.Set("mask", "G")
        Me.dtpLastLogin.Properties.ReadOnly = True
        Me.dtpLastLogin.Size = New System.Drawing.Size(234, 20)
        Me.dtpLastLogin.StyleController = Me.LayoutControlUsers
        Me.dtpLastLogin.TabIndex = 286
        '
        'optAccountStatus
        '
        Me.optAccountStatus.EditValue = CType(1, Short)
        Me.optAccountStatus.EnterMoveNextControl = True
        Me.optAccountStatus.Location = New System.Drawing.Point(126, 214)
        Me.optAccountStatus.Name = "optAccountStatus"
        Me.optAccountStatus.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "Active"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Locked"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "Expired"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "Disabled")})
        Me.optAccountStatus.Size = New System.Drawing.Size(538, 27)
        Me.optAccountStatus.StyleController = Me.LayoutControlUsers
        Me.optAccountStatus.TabIndex = 282
        '
        'lciLupSecurityTemplate
        '
        Me.lciLupSecurityTemplate.Control = Me.lupSecurityTemplate
        Me.lciLupSecurityTemplate.Location = New System.Drawing.Point(0, 0)
        Me.lciLupSecurityTemplate.Name = "lciLupSecurityTemplate"
        Me.lciLupSecurityTemplate.Size = New System.Drawing.Size(434, 24)
        Me.lciLupSecurityTemplate.Text = "Security Template"
        Me.lciLupSecurityTemplate.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciDBA
        '
        Me.lciDBA.Control = Me.ckDBA
        Me.lciDBA.Location = New System.Drawing.Point(434, 0)
        Me.lciDBA.Name = "lciDBA"
        Me.lciDBA.Size = New System.Drawing.Size(434, 24)
        Me.lciDBA.TextVisible = False
        '
        'lciLastName
        '
        Me.lciLastName.Control = Me.txtLastName
        Me.lciLastName.Location = New System.Drawing.Point(0, 0)
        Me.lciLastName.Name = "lciLastName"
        Me.lciLastName.Size = New System.Drawing.Size(257, 24)
        Me.lciLastName.Text = "Last Name"
        Me.lciLastName.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciFirstName
        '
        Me.lciFirstName.Control = Me.txtFirstName
        Me.lciFirstName.Location = New System.Drawing.Point(257, 0)
        Me.lciFirstName.Name = "lciFirstName"
        Me.lciFirstName.Size = New System.Drawing.Size(232, 24)
        Me.lciFirstName.Text = "First Name"
        Me.lciFirstName.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciFirstName.TextSize = New System.Drawing.Size(51, 13)
        Me.lciFirstName.TextToControlDistance = 5
        '
        'lciMiddleName
        '
        Me.lciMiddleName.Control = Me.txtMiddleName
        Me.lciMiddleName.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciMiddleName.CustomizationFormText = "lciFirstName"
        Me.lciMiddleName.Location = New System.Drawing.Point(489, 0)
        Me.lciMiddleName.Name = "lciMiddleName"
        Me.lciMiddleName.Size = New System.Drawing.Size(155, 24)
        Me.lciMiddleName.Text = "Middle"
        Me.lciMiddleName.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciMiddleName.TextSize = New System.Drawing.Size(30, 13)
        Me.lciMiddleName.TextToControlDistance = 5
        '
        'lciFullName
        '
        Me.lciFullName.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lciFullName.AppearanceItemCaption.Options.UseForeColor = True
        Me.lciFullName.Control = Me.txtFullName
        Me.lciFullName.Location = New System.Drawing.Point(0, 24)
        Me.lciFullName.Name = "lciFullName"
        Me.lciFullName.Size = New System.Drawing.Size(458, 24)
        Me.lciFullName.Text = "Full Name *"
        Me.lciFullName.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciPassword
        '
        Me.lciPassword.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lciPassword.AppearanceItemCaption.Options.UseForeColor = True
        Me.lciPassword.Control = Me.txtPassword
        Me.lciPassword.Location = New System.Drawing.Point(0, 72)
        Me.lciPassword.Name = "lciPassword"
        Me.lciPassword.Size = New System.Drawing.Size(316, 24)
        Me.lciPassword.Text = "Password *"
        Me.lciPassword.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciConfirmPassword
        '
        Me.lciConfirmPassword.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lciConfirmPassword.AppearanceItemCaption.Options.UseForeColor = True
        Me.lciConfirmPassword.Control = Me.txtConfirmPassword
        Me.lciConfirmPassword.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciConfirmPassword.CustomizationFormText = "lciPassword"
        Me.lciConfirmPassword.Location = New System.Drawing.Point(316, 72)
        Me.lciConfirmPassword.Name = "lciConfirmPassword"
        Me.lciConfirmPassword.Size = New System.Drawing.Size(328, 24)
        Me.lciConfirmPassword.Tag = ""
        Me.lciConfirmPassword.Text = "Confirm Password *"
        Me.lciConfirmPassword.TextSize = New System.Drawing.Size(98, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.ckUseWindowsLogin
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 120)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(316, 24)
        Me.LayoutControlItem1.TextVisible = False
        '
        'lciEmail
        '
        Me.lciEmail.Control = Me.txtEmail
        Me.lciEmail.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciEmail.CustomizationFormText = "Email Address"
        Me.lciEmail.Location = New System.Drawing.Point(0, 48)
        Me.lciEmail.Name = "lciEmail"
        Me.lciEmail.Size = New System.Drawing.Size(316, 24)
        Me.lciEmail.Text = "Email Address"
        Me.lciEmail.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciMobile
        '
        Me.lciMobile.Control = Me.txtMobile
        Me.lciMobile.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciMobile.CustomizationFormText = "Mobile Phone"
        Me.lciMobile.Location = New System.Drawing.Point(316, 48)
        Me.lciMobile.Name = "lciMobile"
        Me.lciMobile.Size = New System.Drawing.Size(328, 24)
        Me.lciMobile.Text = "Mobile Phone"
        Me.lciMobile.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciCloudWindowsUserName
        '
        Me.lciCloudWindowsUserName.Control = Me.txtCloudWindowsUserName
        Me.lciCloudWindowsUserName.Location = New System.Drawing.Point(316, 120)
        Me.lciCloudWindowsUserName.Name = "lciCloudWindowsUserName"
        Me.lciCloudWindowsUserName.Size = New System.Drawing.Size(328, 24)
        Me.lciCloudWindowsUserName.Text = "Windows User Name"
        Me.lciCloudWindowsUserName.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciSecurityPin
        '
        Me.lciSecurityPin.Control = Me.txtPin
        Me.lciSecurityPin.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecurityPin.CustomizationFormText = "Security Pin"
        Me.lciSecurityPin.Location = New System.Drawing.Point(458, 24)
        Me.lciSecurityPin.Name = "lciSecurityPin"
        Me.lciSecurityPin.Size = New System.Drawing.Size(186, 24)
        Me.lciSecurityPin.Text = "Security Pin"
        Me.lciSecurityPin.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciUserMustChangePW
        '
        Me.lciUserMustChangePW.Control = Me.ckUserMustChangePW
        Me.lciUserMustChangePW.Location = New System.Drawing.Point(0, 96)
        Me.lciUserMustChangePW.Name = "lciUserMustChangePW"
        Me.lciUserMustChangePW.Size = New System.Drawing.Size(316, 24)
        Me.lciUserMustChangePW.TextVisible = False
        '
        'lciMasterUserAccountExpires
        '
        Me.lciMasterUserAccountExpires.Control = Me.dtpUserAccountExpires
        Me.lciMasterUserAccountExpires.Location = New System.Drawing.Point(316, 96)
        Me.lciMasterUserAccountExpires.Name = "lciMasterUserAccountExpires"
        Me.lciMasterUserAccountExpires.Size = New System.Drawing.Size(328, 24)
        Me.lciMasterUserAccountExpires.Text = "Account Expires"
        Me.lciMasterUserAccountExpires.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciAccountStatus
        '
        Me.lciAccountStatus.Control = Me.optAccountStatus
        Me.lciAccountStatus.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAccountStatus.CustomizationFormText = "User Status"
        Me.lciAccountStatus.Location = New System.Drawing.Point(0, 144)
        Me.lciAccountStatus.MaxSize = New System.Drawing.Size(0, 31)
        Me.lciAccountStatus.MinSize = New System.Drawing.Size(156, 31)
        Me.lciAccountStatus.Name = "lciAccountStatus"
        Me.lciAccountStatus.Size = New System.Drawing.Size(644, 31)
        Me.lciAccountStatus.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciAccountStatus.Text = "Account Status"
        Me.lciAccountStatus.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciQCode
        '
        Me.lciQCode.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lciQCode.AppearanceItemCaption.Options.UseForeColor = True
        Me.lciQCode.Control = Me.lupQCODE
        Me.lciQCode.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciQCode.CustomizationFormText = "Quick Code"
        Me.lciQCode.Location = New System.Drawing.Point(0, 0)
        Me.lciQCode.Name = "lciQCode"
        Me.lciQCode.Size = New System.Drawing.Size(241, 26)
        Me.lciQCode.Text = "Quick Code *"
        Me.lciQCode.TextSize = New System.Drawing.Size(98, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.cmdAdd
        Me.LayoutControlItem4.Location = New System.Drawing.Point(589, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(106, 26)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.cmdDelete
        Me.LayoutControlItem5.Location = New System.Drawing.Point(695, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(96, 26)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.cmdSave
        Me.LayoutControlItem6.Location = New System.Drawing.Point(791, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(101, 26)
        Me.LayoutControlItem6.TextVisible = False
        '
        'lciImage
        '
        Me.lciImage.Control = Me.picUserImage
        Me.lciImage.Location = New System.Drawing.Point(0, 0)
        Me.lciImage.MaxSize = New System.Drawing.Size(200, 200)
        Me.lciImage.MinSize = New System.Drawing.Size(200, 200)
        Me.lciImage.Name = "lciImage"
        Me.lciImage.Size = New System.Drawing.Size(200, 200)
        Me.lciImage.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciImage.Text = "lmage"
        Me.lciImage.TextVisible = False
        '
        'lciInviteQCode
        '
        Me.lciInviteQCode.Control = Me.txtInitialQCode
        Me.lciInviteQCode.Location = New System.Drawing.Point(0, 31)
        Me.lciInviteQCode.Name = "lciInviteQCode"
        Me.lciInviteQCode.Size = New System.Drawing.Size(304, 24)
        Me.lciInviteQCode.Text = "Initial QCODE"
        Me.lciInviteQCode.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciStatus
        '
        Me.lciStatus.Control = Me.optStatus
        Me.lciStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciStatus.MaxSize = New System.Drawing.Size(0, 31)
        Me.lciStatus.MinSize = New System.Drawing.Size(156, 31)
        Me.lciStatus.Name = "lciStatus"
        Me.lciStatus.Size = New System.Drawing.Size(644, 31)
        Me.lciStatus.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciStatus.Text = "User Status"
        Me.lciStatus.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciInviteDate
        '
        Me.lciInviteDate.Control = Me.dtpInvitedOn
        Me.lciInviteDate.Location = New System.Drawing.Point(304, 31)
        Me.lciInviteDate.Name = "lciInviteDate"
        Me.lciInviteDate.Size = New System.Drawing.Size(257, 24)
        Me.lciInviteDate.Text = "Invited / Added On"
        Me.lciInviteDate.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciInviteExpires
        '
        Me.lciInviteExpires.Control = Me.dtpInviteExpires
        Me.lciInviteExpires.Location = New System.Drawing.Point(304, 55)
        Me.lciInviteExpires.Name = "lciInviteExpires"
        Me.lciInviteExpires.Size = New System.Drawing.Size(340, 24)
        Me.lciInviteExpires.Text = "Invitation Expires"
        Me.lciInviteExpires.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciInitialLogin
        '
        Me.lciInitialLogin.Control = Me.dtpFirstLogin
        Me.lciInitialLogin.Location = New System.Drawing.Point(0, 79)
        Me.lciInitialLogin.Name = "lciInitialLogin"
        Me.lciInitialLogin.Size = New System.Drawing.Size(304, 24)
        Me.lciInitialLogin.Text = "Initial Login"
        Me.lciInitialLogin.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciLastLogin
        '
        Me.lciLastLogin.Control = Me.dtpLastLogin
        Me.lciLastLogin.Location = New System.Drawing.Point(304, 79)
        Me.lciLastLogin.Name = "lciLastLogin"
        Me.lciLastLogin.Size = New System.Drawing.Size(340, 24)
        Me.lciLastLogin.Text = "Last Login"
        Me.lciLastLogin.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciUserExpires
        '
        Me.lciUserExpires.Control = Me.dtpDisableOn
        Me.lciUserExpires.Location = New System.Drawing.Point(0, 55)
        Me.lciUserExpires.Name = "lciUserExpires"
        Me.lciUserExpires.Size = New System.Drawing.Size(304, 24)
        Me.lciUserExpires.Text = "Disable Access On"
        Me.lciUserExpires.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciInvitedBy
        '
        Me.lciInvitedBy.Control = Me.txtInvitedBy
        Me.lciInvitedBy.Location = New System.Drawing.Point(561, 31)
        Me.lciInvitedBy.Name = "lciInvitedBy"
        Me.lciInvitedBy.Size = New System.Drawing.Size(83, 24)
        Me.lciInvitedBy.Text = "By"
        Me.lciInvitedBy.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.lciInvitedBy.TextSize = New System.Drawing.Size(12, 13)
        Me.lciInvitedBy.TextToControlDistance = 5
        '
        'frmUsers
        '
        Me.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Appearance.Options.UseForeColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(912, 751)
        Me.Controls.Add(Me.LayoutControlUsers)
        Me.KeyPreview = True
        Me.Name = "frmUsers"
        Me.Text = conFreindlyName
        CType(Me.LayoutControlUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlUsers.ResumeLayout(False)
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSecurityProfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgUserPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgUserDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupSecurityTemplate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUserImage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFullName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfirmPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCloudWindowsUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUseWindowsLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckDBA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupQCODE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUserMustChangePW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInviteExpires.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInviteExpires.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInitialQCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInvitedOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInvitedOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvitedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDisableOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDisableOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFirstLogin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFirstLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpUserAccountExpires.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpUserAccountExpires.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastLogin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optAccountStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLupSecurityTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDBA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFullName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConfirmPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCloudWindowsUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSecurityPin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUserMustChangePW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMasterUserAccountExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAccountStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInviteQCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInviteDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInviteExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInitialLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLastLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUserExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInvitedBy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
