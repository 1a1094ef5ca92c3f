Partial Class frmSecurityCenter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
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
        Me.LayoutControlMain = New DevExpress.XtraLayout.LayoutControl()
        Me.cmdSaveUsersForPractice = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSavePracticesForUser = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.splitUsers = New DevExpress.XtraEditors.SplitContainerControl()
        Me.gridMasterUsers = New DevExpress.XtraGrid.GridControl()
        Me.viewMasterUsers = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlUserDetails = New DevExpress.XtraLayout.LayoutControl()
        Me.lupPracticeForUser = New DevExpress.XtraEditors.LookUpEdit()
        Me.picUserImage = New DevExpress.XtraEditors.PictureEdit()
        Me.cmdLoadImage = New DevExpress.XtraEditors.SimpleButton()
        Me.ckUseWindowsLogin = New DevExpress.XtraEditors.CheckEdit()
        Me.txtMobile = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmail = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtFullName = New DevExpress.XtraEditors.TextEdit()
        Me.txtLastName = New DevExpress.XtraEditors.TextEdit()
        Me.txtFirstName = New DevExpress.XtraEditors.TextEdit()
        Me.txtMiddleName = New DevExpress.XtraEditors.TextEdit()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtConfirmPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtCloudWindowsUserName = New DevExpress.XtraEditors.TextEdit()
        Me.txtQCode = New DevExpress.XtraEditors.TextEdit()
        Me.dtpAccountExpires = New DevExpress.XtraEditors.DateEdit()
        Me.ckUserIsSA = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdClearImage = New DevExpress.XtraEditors.SimpleButton()
        Me.txtPin = New DevExpress.XtraEditors.TextEdit()
        Me.ckDB = New DevExpress.XtraEditors.CheckEdit()
        Me.txtInitialQCode = New DevExpress.XtraEditors.TextEdit()
        Me.optStatus = New DevExpress.XtraEditors.RadioGroup()
        Me.dtpInvitedOn = New DevExpress.XtraEditors.DateEdit()
        Me.dtpInviteExpires = New DevExpress.XtraEditors.DateEdit()
        Me.dtpFirstLogin = New DevExpress.XtraEditors.DateEdit()
        Me.dtpLastLogin = New DevExpress.XtraEditors.DateEdit()
        Me.dtpDisableOn = New DevExpress.XtraEditors.DateEdit()
        Me.txtInvitedBy = New DevExpress.XtraEditors.TextEdit()
        Me.tvwSecurityProfile = New System.Windows.Forms.TreeView()
        Me.lupSecurityTemplate = New Phoenix.phxLookupEdit()
        Me.ckDBA = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdOKUser = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCancelUser = New DevExpress.XtraEditors.SimpleButton()
        Me.ckUserMustChangePassword = New DevExpress.XtraEditors.CheckEdit()
        Me.cmdSavePracticeSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdDeleteUserInPracticeSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.optAccountStatus = New DevExpress.XtraEditors.RadioGroup()
        Me.lcgUserDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tabsUserDetails = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.lcgTabPracticeSettings = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciPracticeStatus = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciStatus = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInviteQCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUserExpires = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInitialLogin = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDBA = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInviteDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInvitedBy = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInviteExpires = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLastLogin = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgSecurity = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSecurityProfile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLupSecurityTemplate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSelectPracticeForUser = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgTabUserDtls = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgUserImage = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciUserPicture = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdClearImage = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdLoadImage = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgUserDetails2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciQCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciLastName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFirstName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMiddleName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFullName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciConfirmPassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAccountExpires = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSecurityPin = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMobile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEmail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCkUseWindows = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWindowsUserName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCkDB = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciUserMustChangePassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciIsSA = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAccountStatus = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.gridUsers = New DevExpress.XtraGrid.GridControl()
        Me.viewUsers = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gridPractices = New DevExpress.XtraGrid.GridControl()
        Me.viewPractices = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lupPractice = New Phoenix.phxLookupEdit()
        Me.lupUser = New Phoenix.phxLookupEdit()
        Me.ckPWHxDays = New DevExpress.XtraEditors.CheckEdit()
        Me.ckPWNumbers = New DevExpress.XtraEditors.CheckEdit()
        Me.ckPWChars = New DevExpress.XtraEditors.CheckEdit()
        Me.cboPasswordCase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ckPWHxCount = New DevExpress.XtraEditors.CheckEdit()
        Me.udPasswordLength = New DevExpress.XtraEditors.SpinEdit()
        Me.udReUsePassCount = New DevExpress.XtraEditors.SpinEdit()
        Me.udReUsePassDays = New DevExpress.XtraEditors.SpinEdit()
        Me.udInValidAttempts = New DevExpress.XtraEditors.SpinEdit()
        Me.udInValidAttemptsSA = New DevExpress.XtraEditors.SpinEdit()
        Me.udPwExpiresDays = New DevExpress.XtraEditors.SpinEdit()
        Me.udWarnPWExpires = New DevExpress.XtraEditors.SpinEdit()
        Me.ckPasswordExpires = New DevExpress.XtraEditors.CheckEdit()
        Me.ckWarnPassExp = New DevExpress.XtraEditors.CheckEdit()
        Me.ckWarnAccountExp = New DevExpress.XtraEditors.CheckEdit()
        Me.udAcctDays = New DevExpress.XtraEditors.SpinEdit()
        Me.udInvitesExpire = New DevExpress.XtraEditors.SpinEdit()
        Me.memoHIPAA = New DevExpress.XtraEditors.MemoEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tabsTop = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.lcgTabPracticesForUser = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSelectUser = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciGridPractices = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdSavePracticesForUser = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem9 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgPasswordPolicy = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceRightOfPP = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceLeftOfPP = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciMemo = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lcgSiteSecurity = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciCkPasswordExpires = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPaswordExpiresDays = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdSave = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCkWarnDays = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWarnPasswordExpiresDays = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciWarnUserAccountDays = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAcctExpireDays = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDoNotAllowLastXPasswords = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciReUsePassCount = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCkPWHistoryDays = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciReUsePassDays = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPasswordMustContainNumbers = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPasswordMustContainCharacters = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciMinimumPasswordLength = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem2 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lciInvalidAttempts = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblUnsuccessfulLoginAttempts = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lciInvalidAttempts1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblMinutes = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lciInvitesExpireAfter = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lciPasswordCase = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgMasterUserList = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSplitUsers = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdAdd = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdDelete = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciCmdEdit = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgTabUsersForPractice = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciSelectPractice = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciGridUsers = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdSaveUsersForPractice = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem8 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.cdlFolder = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlMain.SuspendLayout()
        CType(Me.splitUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitUsers.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitUsers.Panel1.SuspendLayout()
        CType(Me.splitUsers.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitUsers.Panel2.SuspendLayout()
        Me.splitUsers.SuspendLayout()
        CType(Me.gridMasterUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewMasterUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlUserDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlUserDetails.SuspendLayout()
        CType(Me.lupPracticeForUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUserImage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUseWindowsLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFullName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfirmPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCloudWindowsUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpAccountExpires.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpAccountExpires.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUserIsSA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckDB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInitialQCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInvitedOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInvitedOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInviteExpires.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpInviteExpires.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFirstLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFirstLogin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastLogin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpLastLogin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDisableOn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDisableOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvitedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupSecurityTemplate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckDBA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUserMustChangePassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optAccountStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgUserDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabsUserDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTabPracticeSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPracticeStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInviteQCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUserExpires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInitialLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDBA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInviteDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInvitedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInviteExpires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecurityProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLupSecurityTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSelectPracticeForUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTabUserDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgUserImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUserPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdClearImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdLoadImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgUserDetails2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciQCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFullName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConfirmPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAccountExpires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSecurityPin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCkUseWindows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWindowsUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCkDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUserMustChangePassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciIsSA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAccountStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridPractices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewPractices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupPractice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lupUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPWHxDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPWNumbers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPWChars.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPasswordCase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPWHxCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPasswordLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udReUsePassCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udReUsePassDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udInValidAttempts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udInValidAttemptsSA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udPwExpiresDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udWarnPWExpires.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPasswordExpires.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckWarnPassExp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckWarnAccountExp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udAcctDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udInvitesExpire.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memoHIPAA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabsTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTabPracticesForUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSelectUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGridPractices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdSavePracticesForUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgPasswordPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceRightOfPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceLeftOfPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgSiteSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCkPasswordExpires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPaswordExpiresDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCkWarnDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWarnPasswordExpiresDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciWarnUserAccountDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAcctExpireDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDoNotAllowLastXPasswords, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReUsePassCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCkPWHistoryDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReUsePassDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPasswordMustContainNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPasswordMustContainCharacters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciMinimumPasswordLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInvalidAttempts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnsuccessfulLoginAttempts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInvalidAttempts1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInvitesExpireAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPasswordCase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgMasterUserList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSplitUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgTabUsersForPractice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSelectPractice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGridUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdSaveUsersForPractice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlMain
        '
        Me.LayoutControlMain.Controls.Add(Me.cmdSaveUsersForPractice)
        Me.LayoutControlMain.Controls.Add(Me.cmdSavePracticesForUser)
        Me.LayoutControlMain.Controls.Add(Me.splitUsers)
        Me.LayoutControlMain.Controls.Add(Me.cmdAdd)
        Me.LayoutControlMain.Controls.Add(Me.cmdDelete)
        Me.LayoutControlMain.Controls.Add(Me.cmdEdit)
        Me.LayoutControlMain.Controls.Add(Me.cmdSave)
        Me.LayoutControlMain.Controls.Add(Me.gridUsers)
        Me.LayoutControlMain.Controls.Add(Me.gridPractices)
        Me.LayoutControlMain.Controls.Add(Me.lupPractice)
        Me.LayoutControlMain.Controls.Add(Me.lupUser)
        Me.LayoutControlMain.Controls.Add(Me.ckPasswordExpires)
        Me.LayoutControlMain.Controls.Add(Me.udPwExpiresDays)
        Me.LayoutControlMain.Controls.Add(Me.ckWarnPassExp)
        Me.LayoutControlMain.Controls.Add(Me.udWarnPWExpires)
        Me.LayoutControlMain.Controls.Add(Me.ckWarnAccountExp)
        Me.LayoutControlMain.Controls.Add(Me.udAcctDays)
        Me.LayoutControlMain.Controls.Add(Me.ckPWHxCount)
        Me.LayoutControlMain.Controls.Add(Me.udReUsePassCount)
        Me.LayoutControlMain.Controls.Add(Me.ckPWHxDays)
        Me.LayoutControlMain.Controls.Add(Me.udReUsePassDays)
        Me.LayoutControlMain.Controls.Add(Me.ckPWNumbers)
        Me.LayoutControlMain.Controls.Add(Me.ckPWChars)
        Me.LayoutControlMain.Controls.Add(Me.udPasswordLength)
        Me.LayoutControlMain.Controls.Add(Me.udInValidAttempts)
        Me.LayoutControlMain.Controls.Add(Me.udInValidAttemptsSA)
        Me.LayoutControlMain.Controls.Add(Me.udInvitesExpire)
        Me.LayoutControlMain.Controls.Add(Me.cboPasswordCase)
        Me.LayoutControlMain.Controls.Add(Me.memoHIPAA)
        Me.LayoutControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlMain.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlMain.Name = "LayoutControlMain"
        Me.LayoutControlMain.Root = Me.Root
        Me.LayoutControlMain.Size = New System.Drawing.Size(1012, 894)
        Me.LayoutControlMain.TabIndex = 0
        Me.LayoutControlMain.Text = "LayoutControl1"
        '
        'cmdSaveUsersForPractice
        '
        Me.cmdSaveUsersForPractice.Appearance.Options.UseTextOptions = True
        Me.cmdSaveUsersForPractice.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdSaveUsersForPractice.Enabled = False
        Me.cmdSaveUsersForPractice.ImageOptions.Image = My.Resources.Resources.Save16
        Me.cmdSaveUsersForPractice.Location = New System.Drawing.Point(875, 46)
        Me.cmdSaveUsersForPractice.Name = "cmdSaveUsersForPractice"
        Me.cmdSaveUsersForPractice.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdSaveUsersForPractice.Size = New System.Drawing.Size(113, 22)
        Me.cmdSaveUsersForPractice.StyleController = Me.LayoutControlMain
        Me.cmdSaveUsersForPractice.TabIndex = 260
        Me.cmdSaveUsersForPractice.TabStop = False
        Me.cmdSaveUsersForPractice.Text = "Save Changes"
        '
        'cmdSavePracticesForUser
        '
        Me.cmdSavePracticesForUser.Appearance.Options.UseTextOptions = True
        Me.cmdSavePracticesForUser.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdSavePracticesForUser.Enabled = False
        Me.cmdSavePracticesForUser.ImageOptions.Image = My.Resources.Resources.Save16
        Me.cmdSavePracticesForUser.Location = New System.Drawing.Point(854, 46)
        Me.cmdSavePracticesForUser.Name = "cmdSavePracticesForUser"
        Me.cmdSavePracticesForUser.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdSavePracticesForUser.Size = New System.Drawing.Size(134, 22)
        Me.cmdSavePracticesForUser.StyleController = Me.LayoutControlMain
        Me.cmdSavePracticesForUser.TabIndex = 259
        Me.cmdSavePracticesForUser.TabStop = False
        Me.cmdSavePracticesForUser.Text = "Save Changes"
        '
        'cmdSave
        '
        Me.cmdSave.Appearance.Options.UseTextOptions = True
        Me.cmdSave.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdSave.ImageOptions.Image = My.Resources.Resources.Save16
        Me.cmdSave.Location = New System.Drawing.Point(702, 78)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdSave.Size = New System.Drawing.Size(102, 22)
        Me.cmdSave.StyleController = Me.LayoutControlMain
        Me.cmdSave.TabIndex = 258
        Me.cmdSave.TabStop = False
        Me.cmdSave.Text = "Save Changes"
        '
        'cmdEdit
        '
        Me.cmdEdit.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.cmdEdit.Appearance.Options.UseBorderColor = True
        Me.cmdEdit.ImageOptions.Image = My.Resources.Resources.edit16
        Me.cmdEdit.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmdEdit.Location = New System.Drawing.Point(674, 46)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdEdit.Size = New System.Drawing.Size(79, 22)
        Me.cmdEdit.StyleController = Me.LayoutControlMain
        Me.cmdEdit.TabIndex = 255
        Me.cmdEdit.TabStop = False
        Me.cmdEdit.Text = "Edit"
        '
        'cmdAdd
        '
        Me.cmdAdd.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.cmdAdd.Appearance.Options.UseBorderColor = True
        Me.cmdAdd.ImageOptions.Image = My.Resources.Resources.Add16
        Me.cmdAdd.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.cmdAdd.Location = New System.Drawing.Point(602, 46)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdAdd.Size = New System.Drawing.Size(68, 22)
        Me.cmdAdd.StyleController = Me.LayoutControlMain
        Me.cmdAdd.TabIndex = 254
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.Text = "Add"
        '
        'cmdDelete
        '
        Me.cmdDelete.ImageOptions.Image = My.Resources.Resources.Delete16
        Me.cmdDelete.Location = New System.Drawing.Point(757, 46)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdDelete.Size = New System.Drawing.Size(231, 22)
        Me.cmdDelete.StyleController = Me.LayoutControlMain
        Me.cmdDelete.TabIndex = 253
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "Delete"
        '
        'splitUsers
        '
        Me.splitUsers.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.splitUsers.Horizontal = False
        Me.splitUsers.Location = New System.Drawing.Point(24, 72)
        Me.splitUsers.Name = "splitUsers"
        '
        'splitUsers.Panel1
        '
        Me.splitUsers.Panel1.Controls.Add(Me.gridMasterUsers)
        Me.splitUsers.Panel1.Text = "Panel1"
        '
        'splitUsers.Panel2
        '
        Me.splitUsers.Panel2.Controls.Add(Me.LayoutControlUserDetails)
        Me.splitUsers.Panel2.Text = "Panel2"
        Me.splitUsers.Size = New System.Drawing.Size(964, 798)
        Me.splitUsers.SplitterPosition = 419
        Me.splitUsers.TabIndex = 35
        '
        'gridMasterUsers
        '
        Me.gridMasterUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMasterUsers.Location = New System.Drawing.Point(0, 0)
        Me.gridMasterUsers.MainView = Me.viewMasterUsers
        Me.gridMasterUsers.Name = "gridMasterUsers"
        Me.gridMasterUsers.Size = New System.Drawing.Size(964, 419)
        Me.gridMasterUsers.TabIndex = 0
        Me.gridMasterUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewMasterUsers})
        '
        'viewMasterUsers
        '
        Me.viewMasterUsers.GridControl = Me.gridMasterUsers
        Me.viewMasterUsers.Name = "viewMasterUsers"
        Me.viewMasterUsers.OptionsBehavior.Editable = False
        '
        'LayoutControlUserDetails
        '
        Me.LayoutControlUserDetails.Controls.Add(Me.lupPracticeForUser)
        Me.LayoutControlUserDetails.Controls.Add(Me.picUserImage)
        Me.LayoutControlUserDetails.Controls.Add(Me.cmdClearImage)
        Me.LayoutControlUserDetails.Controls.Add(Me.cmdLoadImage)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtQCode)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtLastName)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtFirstName)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtMiddleName)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtFullName)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtPassword)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtConfirmPassword)
        Me.LayoutControlUserDetails.Controls.Add(Me.dtpAccountExpires)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtPin)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtMobile)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtEmail)
        Me.LayoutControlUserDetails.Controls.Add(Me.ckUseWindowsLogin)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtCloudWindowsUserName)
        Me.LayoutControlUserDetails.Controls.Add(Me.ckDB)
        Me.LayoutControlUserDetails.Controls.Add(Me.ckUserIsSA)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtInitialQCode)
        Me.LayoutControlUserDetails.Controls.Add(Me.optStatus)
        Me.LayoutControlUserDetails.Controls.Add(Me.dtpInvitedOn)
        Me.LayoutControlUserDetails.Controls.Add(Me.dtpInviteExpires)
        Me.LayoutControlUserDetails.Controls.Add(Me.dtpFirstLogin)
        Me.LayoutControlUserDetails.Controls.Add(Me.dtpLastLogin)
        Me.LayoutControlUserDetails.Controls.Add(Me.dtpDisableOn)
        Me.LayoutControlUserDetails.Controls.Add(Me.txtInvitedBy)
        Me.LayoutControlUserDetails.Controls.Add(Me.tvwSecurityProfile)
        Me.LayoutControlUserDetails.Controls.Add(Me.lupSecurityTemplate)
        Me.LayoutControlUserDetails.Controls.Add(Me.ckDBA)
        Me.LayoutControlUserDetails.Controls.Add(Me.cmdOKUser)
        Me.LayoutControlUserDetails.Controls.Add(Me.cmdCancelUser)
        Me.LayoutControlUserDetails.Controls.Add(Me.ckUserMustChangePassword)
        Me.LayoutControlUserDetails.Controls.Add(Me.cmdSavePracticeSettings)
        Me.LayoutControlUserDetails.Controls.Add(Me.cmdDeleteUserInPracticeSettings)
        Me.LayoutControlUserDetails.Controls.Add(Me.optAccountStatus)
        Me.LayoutControlUserDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlUserDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlUserDetails.Name = "LayoutControlUserDetails"
        Me.LayoutControlUserDetails.Root = Me.lcgUserDetails
        Me.LayoutControlUserDetails.Size = New System.Drawing.Size(964, 373)
        Me.LayoutControlUserDetails.TabIndex = 0
        Me.LayoutControlUserDetails.Text = "LayoutControl1"
        '
        'lupPracticeForUser
        '
        Me.lupPracticeForUser.EditValue = ""
        Me.lupPracticeForUser.EnterMoveNextControl = True
        Me.lupPracticeForUser.Location = New System.Drawing.Point(126, 46)
        Me.lupPracticeForUser.Name = "lupPracticeForUser"
        Me.lupPracticeForUser.Properties.AllowMouseWheel = False
        Me.lupPracticeForUser.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupPracticeForUser.Properties.NullText = ""
        Me.lupPracticeForUser.Size = New System.Drawing.Size(416, 20)
        Me.lupPracticeForUser.StyleController = Me.LayoutControlUserDetails
        Me.lupPracticeForUser.TabIndex = 292
        '
        'picUserImage
        '
        Me.picUserImage.Location = New System.Drawing.Point(789, 78)
        Me.picUserImage.Name = "picUserImage"
        Me.picUserImage.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.picUserImage.Size = New System.Drawing.Size(139, 143)
        Me.picUserImage.StyleController = Me.LayoutControlUserDetails
        Me.picUserImage.TabIndex = 263
        '
        'cmdLoadImage
        '
        Me.cmdLoadImage.Location = New System.Drawing.Point(862, 225)
        Me.cmdLoadImage.Name = "cmdLoadImage"
        Me.cmdLoadImage.Size = New System.Drawing.Size(66, 22)
        Me.cmdLoadImage.StyleController = Me.LayoutControlUserDetails
        Me.cmdLoadImage.TabIndex = 263
        Me.cmdLoadImage.TabStop = False
        Me.cmdLoadImage.Text = "Load Image"
        '
        'ckUseWindowsLogin
        '
        Me.ckUseWindowsLogin.EnterMoveNextControl = True
        Me.ckUseWindowsLogin.Location = New System.Drawing.Point(36, 229)
        Me.ckUseWindowsLogin.Name = "ckUseWindowsLogin"
        Me.ckUseWindowsLogin.Properties.Caption = "Skip Password and Use Windows Login Only"
        Me.ckUseWindowsLogin.Size = New System.Drawing.Size(330, 20)
        Me.ckUseWindowsLogin.StyleController = Me.LayoutControlUserDetails
        Me.ckUseWindowsLogin.TabIndex = 267
        '
        'txtMobile
        '
        Me.txtMobile.EnterMoveNextControl = True
        Me.txtMobile.Location = New System.Drawing.Point(138, 205)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtMobile.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtMobile.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) " & Global.Microsoft.VisualBasic.ChrW(92) & "d\d\d-\d\d\d\d")
        Me.txtMobile.Properties.UseMaskAsDisplayFormat = True
        Me.txtMobile.Size = New System.Drawing.Size(228, 20)
        Me.txtMobile.StyleController = Me.LayoutControlUserDetails
        Me.txtMobile.TabIndex = 261
        Me.txtMobile.Tag = "PATIENT|HOME_PHONE"
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(472, 205)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtEmail.Properties.MaxLength = 100
        Me.txtEmail.Size = New System.Drawing.Size(289, 20)
        Me.txtEmail.StyleController = Me.LayoutControlUserDetails
        Me.txtEmail.TabIndex = 262
        '
        'txtFullName
        '
        Me.txtFullName.EnterMoveNextControl = True
        Me.txtFullName.Location = New System.Drawing.Point(138, 133)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Properties.MaxLength = 100
        Me.txtFullName.Size = New System.Drawing.Size(623, 20)
        Me.txtFullName.StyleController = Me.LayoutControlUserDetails
        Me.txtFullName.TabIndex = 251
        '
        'txtLastName
        '
        Me.txtLastName.EnterMoveNextControl = True
        Me.txtLastName.Location = New System.Drawing.Point(138, 109)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Properties.MaxLength = 50
        Me.txtLastName.Size = New System.Drawing.Size(137, 20)
        Me.txtLastName.StyleController = Me.LayoutControlUserDetails
        Me.txtLastName.TabIndex = 252
        '
        'txtFirstName
        '
        Me.txtFirstName.EnterMoveNextControl = True
        Me.txtFirstName.Location = New System.Drawing.Point(381, 109)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Properties.MaxLength = 50
        Me.txtFirstName.Size = New System.Drawing.Size(136, 20)
        Me.txtFirstName.StyleController = Me.LayoutControlUserDetails
        Me.txtFirstName.TabIndex = 253
        '
        'txtMiddleName
        '
        Me.txtMiddleName.EnterMoveNextControl = True
        Me.txtMiddleName.Location = New System.Drawing.Point(623, 109)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Properties.MaxLength = 1
        Me.txtMiddleName.Size = New System.Drawing.Size(138, 20)
        Me.txtMiddleName.StyleController = Me.LayoutControlUserDetails
        Me.txtMiddleName.TabIndex = 254
        '
        'txtPassword
        '
        Me.txtPassword.EnterMoveNextControl = True
        Me.txtPassword.Location = New System.Drawing.Point(138, 157)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.MaxLength = 100
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(228, 20)
        Me.txtPassword.StyleController = Me.LayoutControlUserDetails
        Me.txtPassword.TabIndex = 255
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.EnterMoveNextControl = True
        Me.txtConfirmPassword.Location = New System.Drawing.Point(472, 157)
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.Properties.MaxLength = 100
        Me.txtConfirmPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.Size = New System.Drawing.Size(289, 20)
        Me.txtConfirmPassword.StyleController = Me.LayoutControlUserDetails
        Me.txtConfirmPassword.TabIndex = 256
        '
        'txtCloudWindowsUserName
        '
        Me.txtCloudWindowsUserName.EnterMoveNextControl = True
        Me.txtCloudWindowsUserName.Location = New System.Drawing.Point(472, 229)
        Me.txtCloudWindowsUserName.Name = "txtCloudWindowsUserName"
        Me.txtCloudWindowsUserName.Properties.MaxLength = 50
        Me.txtCloudWindowsUserName.Size = New System.Drawing.Size(289, 20)
        Me.txtCloudWindowsUserName.StyleController = Me.LayoutControlUserDetails
        Me.txtCloudWindowsUserName.TabIndex = 258
        '
        'txtQCode
        '
        Me.txtQCode.EnterMoveNextControl = True
        Me.txtQCode.Location = New System.Drawing.Point(138, 78)
        Me.txtQCode.Name = "txtQCode"
        Me.txtQCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQCode.Properties.MaxLength = 20
        Me.txtQCode.Size = New System.Drawing.Size(215, 20)
        Me.txtQCode.StyleController = Me.LayoutControlUserDetails
        Me.txtQCode.TabIndex = 4
        '
        'dtpAccountExpires
        '
        Me.dtpAccountExpires.EditValue = Nothing
        Me.dtpAccountExpires.EnterMoveNextControl = True
        Me.dtpAccountExpires.Location = New System.Drawing.Point(138, 181)
        Me.dtpAccountExpires.Name = "dtpAccountExpires"
        Me.dtpAccountExpires.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpAccountExpires.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpAccountExpires.Size = New System.Drawing.Size(228, 20)
        Me.dtpAccountExpires.StyleController = Me.LayoutControlUserDetails
        Me.dtpAccountExpires.TabIndex = 259
        '
        'ckUserIsSA
        '
        Me.ckUserIsSA.EnterMoveNextControl = True
        Me.ckUserIsSA.Location = New System.Drawing.Point(370, 253)
        Me.ckUserIsSA.Name = "ckUserIsSA"
        Me.ckUserIsSA.Properties.Caption = "This User is a Security Administrator!"
        Me.ckUserIsSA.Size = New System.Drawing.Size(391, 20)
        Me.ckUserIsSA.StyleController = Me.LayoutControlUserDetails
        Me.ckUserIsSA.TabIndex = 260
        '
        'cmdClearImage
        '
        Me.cmdClearImage.Location = New System.Drawing.Point(789, 225)
        Me.cmdClearImage.Name = "cmdClearImage"
        Me.cmdClearImage.Size = New System.Drawing.Size(69, 22)
        Me.cmdClearImage.StyleController = Me.LayoutControlUserDetails
        Me.cmdClearImage.TabIndex = 262
        Me.cmdClearImage.Text = "Clear Image"
        '
        'txtPin
        '
        Me.txtPin.EnterMoveNextControl = True
        Me.txtPin.Location = New System.Drawing.Point(472, 181)
        Me.txtPin.Name = "txtPin"
        Me.txtPin.Properties.MaxLength = 10
        Me.txtPin.Properties.ValidateOnEnterKey = True
        Me.txtPin.Size = New System.Drawing.Size(289, 20)
        Me.txtPin.StyleController = Me.LayoutControlUserDetails
        Me.txtPin.TabIndex = 271
        '
        'ckDB
        '
        Me.ckDB.Location = New System.Drawing.Point(36, 253)
        Me.ckDB.Name = "ckDB"
        Me.ckDB.Properties.Caption = "User Can Add Databases"
        Me.ckDB.Size = New System.Drawing.Size(330, 20)
        Me.ckDB.StyleController = Me.LayoutControlUserDetails
        Me.ckDB.TabIndex = 272
        '
        'txtInitialQCode
        '
        Me.txtInitialQCode.Enabled = False
        Me.txtInitialQCode.Location = New System.Drawing.Point(138, 135)
        Me.txtInitialQCode.Name = "txtInitialQCode"
        Me.txtInitialQCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInitialQCode.Properties.MaxLength = 20
        Me.txtInitialQCode.Size = New System.Drawing.Size(392, 20)
        Me.txtInitialQCode.StyleController = Me.LayoutControlUserDetails
        Me.txtInitialQCode.TabIndex = 277
        '
        'optStatus
        '
        Me.optStatus.EditValue = CType(1, Short)
        Me.optStatus.EnterMoveNextControl = True
        Me.optStatus.Location = New System.Drawing.Point(138, 104)
        Me.optStatus.Name = "optStatus"
        Me.optStatus.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "Invited"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Active"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "Expired"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "Inactive")})
        Me.optStatus.Size = New System.Drawing.Size(392, 27)
        Me.optStatus.StyleController = Me.LayoutControlUserDetails
        Me.optStatus.TabIndex = 282
        '
        'dtpInvitedOn
        '
        Me.dtpInvitedOn.EditValue = Nothing
        Me.dtpInvitedOn.Location = New System.Drawing.Point(138, 159)
        Me.dtpInvitedOn.Name = "dtpInvitedOn"
        Me.dtpInvitedOn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpInvitedOn.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpInvitedOn.Properties.ReadOnly = True
        Me.dtpInvitedOn.Size = New System.Drawing.Size(140, 20)
        Me.dtpInvitedOn.StyleController = Me.LayoutControlUserDetails
        Me.dtpInvitedOn.TabIndex = 278
        '
        'dtpInviteExpires
        '
        Me.dtpInviteExpires.EditValue = Nothing
        Me.dtpInviteExpires.Location = New System.Drawing.Point(384, 183)
        Me.dtpInviteExpires.Name = "dtpInviteExpires"
        Me.dtpInviteExpires.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpInviteExpires.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpInviteExpires.Size = New System.Drawing.Size(146, 20)
        Me.dtpInviteExpires.StyleController = Me.LayoutControlUserDetails
        Me.dtpInviteExpires.TabIndex = 276
        '
        'dtpFirstLogin
        '
        Me.dtpFirstLogin.EditValue = Nothing
        Me.dtpFirstLogin.Enabled = False
        Me.dtpFirstLogin.Location = New System.Drawing.Point(138, 207)
        Me.dtpFirstLogin.Name = "dtpFirstLogin"
        Me.dtpFirstLogin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFirstLogin.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFirstLogin.Properties.MaskSettings.Set("mask", "G")
        Me.dtpFirstLogin.Properties.ReadOnly = True
        Me.dtpFirstLogin.Size = New System.Drawing.Size(140, 20)
        Me.dtpFirstLogin.StyleController = Me.LayoutControlUserDetails
        Me.dtpFirstLogin.TabIndex = 284
        '
        'dtpLastLogin
        '
        Me.dtpLastLogin.EditValue = Nothing
        Me.dtpLastLogin.Enabled = False
        Me.dtpLastLogin.Location = New System.Drawing.Point(384, 207)
        Me.dtpLastLogin.Name = "dtpLastLogin"
        Me.dtpLastLogin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLastLogin.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpLastLogin.Properties.MaskSettings.Set("mask", "G")
        Me.dtpLastLogin.Properties.ReadOnly = True
        Me.dtpLastLogin.Size = New System.Drawing.Size(146, 20)
        Me.dtpLastLogin.StyleController = Me.LayoutControlUserDetails
        Me.dtpLastLogin.TabIndex = 286
        '
        'dtpDisableOn
        '
        Me.dtpDisableOn.EditValue = Nothing
        Me.dtpDisableOn.Location = New System.Drawing.Point(138, 183)
        Me.dtpDisableOn.Name = "dtpDisableOn"
        Me.dtpDisableOn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDisableOn.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDisableOn.Size = New System.Drawing.Size(140, 20)
        Me.dtpDisableOn.StyleController = Me.LayoutControlUserDetails
        Me.dtpDisableOn.TabIndex = 283
        '
        'txtInvitedBy
        '
        Me.txtInvitedBy.Location = New System.Drawing.Point(299, 159)
        Me.txtInvitedBy.Name = "txtInvitedBy"
        Me.txtInvitedBy.Properties.ReadOnly = True
        Me.txtInvitedBy.Size = New System.Drawing.Size(231, 20)
        Me.txtInvitedBy.StyleController = Me.LayoutControlUserDetails
        Me.txtInvitedBy.TabIndex = 281
        '
        'tvwSecurityProfile
        '
        Me.tvwSecurityProfile.CheckBoxes = True
        Me.tvwSecurityProfile.Location = New System.Drawing.Point(660, 128)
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
        Me.tvwSecurityProfile.Size = New System.Drawing.Size(268, 176)
        Me.tvwSecurityProfile.TabIndex = 248
        '
        'lupSecurityTemplate
        '
        Me.lupSecurityTemplate.EditValue = ""
        Me.lupSecurityTemplate.FriendlyName = ""
        Me.lupSecurityTemplate.Location = New System.Drawing.Point(660, 104)
        Me.lupSecurityTemplate.Name = "lupSecurityTemplate"
        Me.lupSecurityTemplate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.lupSecurityTemplate.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lupSecurityTemplate.Properties.NullText = ""
        Me.lupSecurityTemplate.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupSecurityTemplate.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupSecurityTemplate.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupSecurityTemplate.RefreshDataSourceAction = Nothing
        Me.lupSecurityTemplate.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupSecurityTemplate.ShowEditButton = False
        Me.lupSecurityTemplate.ShowInsertButton = False
        Me.lupSecurityTemplate.Size = New System.Drawing.Size(268, 20)
        Me.lupSecurityTemplate.StyleController = Me.LayoutControlUserDetails
        Me.lupSecurityTemplate.TabIndex = 263
        '
        'ckDBA
        '
        Me.ckDBA.Location = New System.Drawing.Point(36, 231)
        Me.ckDBA.Name = "ckDBA"
        Me.ckDBA.Properties.Caption = "This user has administrative permission to this practice"
        Me.ckDBA.Size = New System.Drawing.Size(494, 20)
        Me.ckDBA.StyleController = Me.LayoutControlUserDetails
        Me.ckDBA.TabIndex = 270
        '
        'cmdOKUser
        '
        Me.cmdOKUser.Location = New System.Drawing.Point(699, 332)
        Me.cmdOKUser.Name = "cmdOKUser"
        Me.cmdOKUser.Size = New System.Drawing.Size(253, 22)
        Me.cmdOKUser.StyleController = Me.LayoutControlUserDetails
        Me.cmdOKUser.TabIndex = 288
        Me.cmdOKUser.Text = "OK"
        '
        'cmdCancelUser
        '
        Me.cmdCancelUser.Location = New System.Drawing.Point(12, 332)
        Me.cmdCancelUser.Name = "cmdCancelUser"
        Me.cmdCancelUser.Size = New System.Drawing.Size(304, 22)
        Me.cmdCancelUser.StyleController = Me.LayoutControlUserDetails
        Me.cmdCancelUser.TabIndex = 289
        Me.cmdCancelUser.Text = "Cancel"
        '
        'ckUserMustChangePassword
        '
        Me.ckUserMustChangePassword.Location = New System.Drawing.Point(36, 277)
        Me.ckUserMustChangePassword.Name = "ckUserMustChangePassword"
        Me.ckUserMustChangePassword.Properties.Caption = "User Must Change Password at Next Login"
        Me.ckUserMustChangePassword.Size = New System.Drawing.Size(725, 20)
        Me.ckUserMustChangePassword.StyleController = Me.LayoutControlUserDetails
        Me.ckUserMustChangePassword.TabIndex = 290
        '
        'cmdSavePracticeSettings
        '
        Me.cmdSavePracticeSettings.Enabled = False
        Me.cmdSavePracticeSettings.ImageOptions.Image = My.Resources.Resources.Save16
        Me.cmdSavePracticeSettings.Location = New System.Drawing.Point(828, 46)
        Me.cmdSavePracticeSettings.Name = "cmdSavePracticeSettings"
        Me.cmdSavePracticeSettings.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdSavePracticeSettings.Size = New System.Drawing.Size(112, 22)
        Me.cmdSavePracticeSettings.StyleController = Me.LayoutControlUserDetails
        Me.cmdSavePracticeSettings.TabIndex = 291
        Me.cmdSavePracticeSettings.Text = "Save"
        '
        'cmdDeleteUserInPracticeSettings
        '
        Me.cmdDeleteUserInPracticeSettings.ImageOptions.Image = My.Resources.Resources.Delete16
        Me.cmdDeleteUserInPracticeSettings.Location = New System.Drawing.Point(706, 46)
        Me.cmdDeleteUserInPracticeSettings.Name = "cmdDeleteUserInPracticeSettings"
        Me.cmdDeleteUserInPracticeSettings.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdDeleteUserInPracticeSettings.Size = New System.Drawing.Size(118, 22)
        Me.cmdDeleteUserInPracticeSettings.StyleController = Me.LayoutControlUserDetails
        Me.cmdDeleteUserInPracticeSettings.TabIndex = 293
        Me.cmdDeleteUserInPracticeSettings.Text = "Delete in Practice"
        '
        'optAccountStatus
        '
        Me.optAccountStatus.EditValue = CType(1, Short)
        Me.optAccountStatus.EnterMoveNextControl = True
        Me.optAccountStatus.Location = New System.Drawing.Point(459, 78)
        Me.optAccountStatus.Name = "optAccountStatus"
        Me.optAccountStatus.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(0, Short), "Active"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Locked"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "Expired"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "Disabled")})
        Me.optAccountStatus.Size = New System.Drawing.Size(302, 27)
        Me.optAccountStatus.StyleController = Me.LayoutControlUserDetails
        Me.optAccountStatus.TabIndex = 282
        '
        'lcgUserDetails
        '
        Me.lcgUserDetails.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgUserDetails.GroupBordersVisible = False
        Me.lcgUserDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabsUserDetails, Me.LayoutControlItem2, Me.LayoutControlItem1, Me.EmptySpaceItem5})
        Me.lcgUserDetails.Name = "Root"
        Me.lcgUserDetails.Size = New System.Drawing.Size(964, 373)
        Me.lcgUserDetails.TextVisible = False
        '
        'tabsUserDetails
        '
        Me.tabsUserDetails.Location = New System.Drawing.Point(0, 0)
        Me.tabsUserDetails.Name = "tabsUserDetails"
        Me.tabsUserDetails.SelectedTabPage = Me.lcgTabUserDtls
        Me.tabsUserDetails.Size = New System.Drawing.Size(944, 320)
        Me.tabsUserDetails.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgTabUserDtls, Me.lcgTabPracticeSettings})
        '
        'lcgTabPracticeSettings
        '
        Me.lcgTabPracticeSettings.CustomizationFormText = "User Details for This Practice"
        Me.lcgTabPracticeSettings.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPracticeStatus, Me.LayoutControlItem3, Me.EmptySpaceItem7, Me.lcgSecurity, Me.lciSelectPracticeForUser, Me.LayoutControlItem4})
        Me.lcgTabPracticeSettings.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabPracticeSettings.Name = "lcgTabPracticeSettings"
        Me.lcgTabPracticeSettings.OptionsItemText.TextToControlDistance = 3
        Me.lcgTabPracticeSettings.Size = New System.Drawing.Size(920, 274)
        Me.lcgTabPracticeSettings.Text = "Practice Settings"
        '
        'lciPracticeStatus
        '
        Me.lciPracticeStatus.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciStatus, Me.lciInviteQCode, Me.lciUserExpires, Me.lciInitialLogin, Me.lciDBA, Me.lciInviteDate, Me.lciInvitedBy, Me.lciInviteExpires, Me.lciLastLogin})
        Me.lciPracticeStatus.Location = New System.Drawing.Point(0, 26)
        Me.lciPracticeStatus.Name = "lciPracticeStatus"
        Me.lciPracticeStatus.Size = New System.Drawing.Size(522, 248)
        Me.lciPracticeStatus.Text = "Practice Details"
        '
        'lciStatus
        '
        Me.lciStatus.Control = Me.optStatus
        Me.lciStatus.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciStatus.CustomizationFormText = "User Status"
        Me.lciStatus.Location = New System.Drawing.Point(0, 0)
        Me.lciStatus.MaxSize = New System.Drawing.Size(0, 31)
        Me.lciStatus.MinSize = New System.Drawing.Size(156, 31)
        Me.lciStatus.Name = "lciStatus"
        Me.lciStatus.Size = New System.Drawing.Size(498, 31)
        Me.lciStatus.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciStatus.Text = "User Status"
        Me.lciStatus.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciInviteQCode
        '
        Me.lciInviteQCode.Control = Me.txtInitialQCode
        Me.lciInviteQCode.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciInviteQCode.CustomizationFormText = "Initial QCODE"
        Me.lciInviteQCode.Location = New System.Drawing.Point(0, 31)
        Me.lciInviteQCode.Name = "lciInviteQCode"
        Me.lciInviteQCode.Size = New System.Drawing.Size(498, 24)
        Me.lciInviteQCode.Text = "Initial QCODE"
        Me.lciInviteQCode.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciUserExpires
        '
        Me.lciUserExpires.Control = Me.dtpDisableOn
        Me.lciUserExpires.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciUserExpires.CustomizationFormText = "Disable Access On"
        Me.lciUserExpires.Location = New System.Drawing.Point(0, 79)
        Me.lciUserExpires.Name = "lciUserExpires"
        Me.lciUserExpires.Size = New System.Drawing.Size(246, 24)
        Me.lciUserExpires.Text = "Disable Access On"
        Me.lciUserExpires.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciInitialLogin
        '
        Me.lciInitialLogin.Control = Me.dtpFirstLogin
        Me.lciInitialLogin.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciInitialLogin.CustomizationFormText = "Initial Login"
        Me.lciInitialLogin.Location = New System.Drawing.Point(0, 103)
        Me.lciInitialLogin.Name = "lciInitialLogin"
        Me.lciInitialLogin.Size = New System.Drawing.Size(246, 24)
        Me.lciInitialLogin.Text = "Initial Login"
        Me.lciInitialLogin.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciDBA
        '
        Me.lciDBA.Control = Me.ckDBA
        Me.lciDBA.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciDBA.CustomizationFormText = "lciDBA"
        Me.lciDBA.Location = New System.Drawing.Point(0, 127)
        Me.lciDBA.Name = "lciDBA"
        Me.lciDBA.Size = New System.Drawing.Size(498, 77)
        Me.lciDBA.TextVisible = False
        '
        'lciInviteDate
        '
        Me.lciInviteDate.Control = Me.dtpInvitedOn
        Me.lciInviteDate.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciInviteDate.CustomizationFormText = "Invited / Added On"
        Me.lciInviteDate.Location = New System.Drawing.Point(0, 55)
        Me.lciInviteDate.Name = "lciInviteDate"
        Me.lciInviteDate.Size = New System.Drawing.Size(246, 24)
        Me.lciInviteDate.Text = "Invited / Added On"
        Me.lciInviteDate.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciInvitedBy
        '
        Me.lciInvitedBy.Control = Me.txtInvitedBy
        Me.lciInvitedBy.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciInvitedBy.CustomizationFormText = "By"
        Me.lciInvitedBy.Location = New System.Drawing.Point(246, 55)
        Me.lciInvitedBy.Name = "lciInvitedBy"
        Me.lciInvitedBy.Size = New System.Drawing.Size(252, 24)
        Me.lciInvitedBy.Text = "By"
        Me.lciInvitedBy.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.lciInvitedBy.TextSize = New System.Drawing.Size(12, 13)
        Me.lciInvitedBy.TextToControlDistance = 5
        '
        'lciInviteExpires
        '
        Me.lciInviteExpires.Control = Me.dtpInviteExpires
        Me.lciInviteExpires.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciInviteExpires.CustomizationFormText = "Invitation Expires"
        Me.lciInviteExpires.Location = New System.Drawing.Point(246, 79)
        Me.lciInviteExpires.Name = "lciInviteExpires"
        Me.lciInviteExpires.Size = New System.Drawing.Size(252, 24)
        Me.lciInviteExpires.Text = "Invitation Expires"
        Me.lciInviteExpires.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciLastLogin
        '
        Me.lciLastLogin.Control = Me.dtpLastLogin
        Me.lciLastLogin.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciLastLogin.CustomizationFormText = "Last Login"
        Me.lciLastLogin.Location = New System.Drawing.Point(246, 103)
        Me.lciLastLogin.Name = "lciLastLogin"
        Me.lciLastLogin.Size = New System.Drawing.Size(252, 24)
        Me.lciLastLogin.Text = "Last Login"
        Me.lciLastLogin.TextSize = New System.Drawing.Size(98, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cmdSavePracticeSettings
        Me.LayoutControlItem3.Location = New System.Drawing.Point(804, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(116, 26)
        Me.LayoutControlItem3.TextVisible = False
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(522, 0)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(160, 26)
        '
        'lcgSecurity
        '
        Me.lcgSecurity.CustomizationFormText = "Security"
        Me.lcgSecurity.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgSecurity.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSecurityProfile, Me.lciLupSecurityTemplate})
        Me.lcgSecurity.Location = New System.Drawing.Point(522, 26)
        Me.lcgSecurity.Name = "lcgSecurity"
        Me.lcgSecurity.OptionsItemText.TextToControlDistance = 3
        Me.lcgSecurity.Size = New System.Drawing.Size(398, 248)
        Me.lcgSecurity.Text = "Security"
        '
        'lciSecurityProfile
        '
        Me.lciSecurityProfile.Control = Me.tvwSecurityProfile
        Me.lciSecurityProfile.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciSecurityProfile.CustomizationFormText = "Security Profile"
        Me.lciSecurityProfile.Location = New System.Drawing.Point(0, 24)
        Me.lciSecurityProfile.MinSize = New System.Drawing.Size(156, 180)
        Me.lciSecurityProfile.Name = "lciSecurityProfile"
        Me.lciSecurityProfile.Size = New System.Drawing.Size(374, 180)
        Me.lciSecurityProfile.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciSecurityProfile.Text = "Security Profile"
        Me.lciSecurityProfile.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciLupSecurityTemplate
        '
        Me.lciLupSecurityTemplate.Control = Me.lupSecurityTemplate
        Me.lciLupSecurityTemplate.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciLupSecurityTemplate.CustomizationFormText = "Security Template"
        Me.lciLupSecurityTemplate.Location = New System.Drawing.Point(0, 0)
        Me.lciLupSecurityTemplate.Name = "lciLupSecurityTemplate"
        Me.lciLupSecurityTemplate.Size = New System.Drawing.Size(374, 24)
        Me.lciLupSecurityTemplate.Text = "Security Template"
        Me.lciLupSecurityTemplate.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciSelectPracticeForUser
        '
        Me.lciSelectPracticeForUser.Control = Me.lupPracticeForUser
        Me.lciSelectPracticeForUser.Location = New System.Drawing.Point(0, 0)
        Me.lciSelectPracticeForUser.Name = "lciSelectPracticeForUser"
        Me.lciSelectPracticeForUser.Size = New System.Drawing.Size(522, 26)
        Me.lciSelectPracticeForUser.Text = "Select A Practice"
        Me.lciSelectPracticeForUser.TextSize = New System.Drawing.Size(98, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.cmdDeleteUserInPracticeSettings
        Me.LayoutControlItem4.Location = New System.Drawing.Point(682, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(122, 26)
        Me.LayoutControlItem4.TextVisible = False
        '
        'lcgTabUserDtls
        '
        Me.lcgTabUserDtls.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem3, Me.lcgUserImage, Me.lcgUserDetails2})
        Me.lcgTabUserDtls.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabUserDtls.Name = "lcgTabUserDtls"
        Me.lcgTabUserDtls.Size = New System.Drawing.Size(920, 274)
        Me.lcgTabUserDtls.Text = "User Details"
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(753, 217)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(167, 57)
        '
        'lcgUserImage
        '
        Me.lcgUserImage.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciUserPicture, Me.lciCmdClearImage, Me.lciCmdLoadImage})
        Me.lcgUserImage.Location = New System.Drawing.Point(753, 0)
        Me.lcgUserImage.Name = "lcgUserImage"
        Me.lcgUserImage.Size = New System.Drawing.Size(167, 217)
        Me.lcgUserImage.Text = "User Image"
        '
        'lciUserPicture
        '
        Me.lciUserPicture.Control = Me.picUserImage
        Me.lciUserPicture.Location = New System.Drawing.Point(0, 0)
        Me.lciUserPicture.Name = "lciUserPicture"
        Me.lciUserPicture.Size = New System.Drawing.Size(143, 147)
        Me.lciUserPicture.TextVisible = False
        '
        'lciCmdClearImage
        '
        Me.lciCmdClearImage.Control = Me.cmdClearImage
        Me.lciCmdClearImage.Location = New System.Drawing.Point(0, 147)
        Me.lciCmdClearImage.Name = "lciCmdClearImage"
        Me.lciCmdClearImage.Size = New System.Drawing.Size(73, 26)
        Me.lciCmdClearImage.TextVisible = False
        '
        'lciCmdLoadImage
        '
        Me.lciCmdLoadImage.Control = Me.cmdLoadImage
        Me.lciCmdLoadImage.Location = New System.Drawing.Point(73, 147)
        Me.lciCmdLoadImage.Name = "lciCmdLoadImage"
        Me.lciCmdLoadImage.Size = New System.Drawing.Size(70, 26)
        Me.lciCmdLoadImage.TextVisible = False
        '
        'lcgUserDetails2
        '
        Me.lcgUserDetails2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciQCode, Me.lciLastName, Me.lciFirstName, Me.lciMiddleName, Me.lciFullName, Me.lciPassword, Me.lciConfirmPassword, Me.lciAccountExpires, Me.lciSecurityPin, Me.lciMobile, Me.lciEmail, Me.lciCkUseWindows, Me.lciWindowsUserName, Me.lciCkDB, Me.lciUserMustChangePassword, Me.lciIsSA, Me.lciAccountStatus})
        Me.lcgUserDetails2.Location = New System.Drawing.Point(0, 0)
        Me.lcgUserDetails2.Name = "lcgUserDetails2"
        Me.lcgUserDetails2.Size = New System.Drawing.Size(753, 274)
        Me.lcgUserDetails2.Text = "User Details"
        '
        'lciQCode
        '
        Me.lciQCode.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lciQCode.AppearanceItemCaption.Options.UseForeColor = True
        Me.lciQCode.Control = Me.txtQCode
        Me.lciQCode.Location = New System.Drawing.Point(0, 0)
        Me.lciQCode.Name = "lciQCode"
        Me.lciQCode.Size = New System.Drawing.Size(321, 31)
        Me.lciQCode.Text = "Quick Code *"
        Me.lciQCode.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciLastName
        '
        Me.lciLastName.Control = Me.txtLastName
        Me.lciLastName.Location = New System.Drawing.Point(0, 31)
        Me.lciLastName.Name = "lciLastName"
        Me.lciLastName.Size = New System.Drawing.Size(243, 24)
        Me.lciLastName.Text = "Last Name"
        Me.lciLastName.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciFirstName
        '
        Me.lciFirstName.Control = Me.txtFirstName
        Me.lciFirstName.Location = New System.Drawing.Point(243, 31)
        Me.lciFirstName.Name = "lciFirstName"
        Me.lciFirstName.Size = New System.Drawing.Size(242, 24)
        Me.lciFirstName.Text = "First Name"
        Me.lciFirstName.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciMiddleName
        '
        Me.lciMiddleName.Control = Me.txtMiddleName
        Me.lciMiddleName.Location = New System.Drawing.Point(485, 31)
        Me.lciMiddleName.Name = "lciMiddleName"
        Me.lciMiddleName.Size = New System.Drawing.Size(244, 24)
        Me.lciMiddleName.Text = "Middle Name"
        Me.lciMiddleName.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciFullName
        '
        Me.lciFullName.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lciFullName.AppearanceItemCaption.Options.UseForeColor = True
        Me.lciFullName.Control = Me.txtFullName
        Me.lciFullName.Location = New System.Drawing.Point(0, 55)
        Me.lciFullName.Name = "lciFullName"
        Me.lciFullName.Size = New System.Drawing.Size(729, 24)
        Me.lciFullName.Text = "Full Name *"
        Me.lciFullName.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciPassword
        '
        Me.lciPassword.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lciPassword.AppearanceItemCaption.Options.UseForeColor = True
        Me.lciPassword.Control = Me.txtPassword
        Me.lciPassword.Location = New System.Drawing.Point(0, 79)
        Me.lciPassword.Name = "lciPassword"
        Me.lciPassword.Size = New System.Drawing.Size(334, 24)
        Me.lciPassword.Text = "Password *"
        Me.lciPassword.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciConfirmPassword
        '
        Me.lciConfirmPassword.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lciConfirmPassword.AppearanceItemCaption.Options.UseForeColor = True
        Me.lciConfirmPassword.Control = Me.txtConfirmPassword
        Me.lciConfirmPassword.Location = New System.Drawing.Point(334, 79)
        Me.lciConfirmPassword.Name = "lciConfirmPassword"
        Me.lciConfirmPassword.Size = New System.Drawing.Size(395, 24)
        Me.lciConfirmPassword.Text = "Confirm Password *"
        Me.lciConfirmPassword.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciAccountExpires
        '
        Me.lciAccountExpires.Control = Me.dtpAccountExpires
        Me.lciAccountExpires.Location = New System.Drawing.Point(0, 103)
        Me.lciAccountExpires.Name = "lciAccountExpires"
        Me.lciAccountExpires.Size = New System.Drawing.Size(334, 24)
        Me.lciAccountExpires.Text = "Account Expires On"
        Me.lciAccountExpires.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciSecurityPin
        '
        Me.lciSecurityPin.Control = Me.txtPin
        Me.lciSecurityPin.Location = New System.Drawing.Point(334, 103)
        Me.lciSecurityPin.Name = "lciSecurityPin"
        Me.lciSecurityPin.Size = New System.Drawing.Size(395, 24)
        Me.lciSecurityPin.Text = "Security Pin"
        Me.lciSecurityPin.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciMobile
        '
        Me.lciMobile.Control = Me.txtMobile
        Me.lciMobile.Location = New System.Drawing.Point(0, 127)
        Me.lciMobile.Name = "lciMobile"
        Me.lciMobile.Size = New System.Drawing.Size(334, 24)
        Me.lciMobile.Text = "Mobile Phone"
        Me.lciMobile.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciEmail
        '
        Me.lciEmail.Control = Me.txtEmail
        Me.lciEmail.Location = New System.Drawing.Point(334, 127)
        Me.lciEmail.Name = "lciEmail"
        Me.lciEmail.Size = New System.Drawing.Size(395, 24)
        Me.lciEmail.Text = "Email Address"
        Me.lciEmail.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciCkUseWindows
        '
        Me.lciCkUseWindows.Control = Me.ckUseWindowsLogin
        Me.lciCkUseWindows.Location = New System.Drawing.Point(0, 151)
        Me.lciCkUseWindows.Name = "lciCkUseWindows"
        Me.lciCkUseWindows.Size = New System.Drawing.Size(334, 24)
        Me.lciCkUseWindows.TextVisible = False
        '
        'lciWindowsUserName
        '
        Me.lciWindowsUserName.Control = Me.txtCloudWindowsUserName
        Me.lciWindowsUserName.Location = New System.Drawing.Point(334, 151)
        Me.lciWindowsUserName.Name = "lciWindowsUserName"
        Me.lciWindowsUserName.Size = New System.Drawing.Size(395, 24)
        Me.lciWindowsUserName.Text = "Windows User Name"
        Me.lciWindowsUserName.TextSize = New System.Drawing.Size(98, 13)
        '
        'lciCkDB
        '
        Me.lciCkDB.Control = Me.ckDB
        Me.lciCkDB.Location = New System.Drawing.Point(0, 175)
        Me.lciCkDB.Name = "lciCkDB"
        Me.lciCkDB.Size = New System.Drawing.Size(334, 24)
        Me.lciCkDB.TextVisible = False
        '
        'lciUserMustChangePassword
        '
        Me.lciUserMustChangePassword.Control = Me.ckUserMustChangePassword
        Me.lciUserMustChangePassword.Location = New System.Drawing.Point(0, 199)
        Me.lciUserMustChangePassword.Name = "lciUserMustChangePassword"
        Me.lciUserMustChangePassword.Size = New System.Drawing.Size(729, 31)
        Me.lciUserMustChangePassword.TextVisible = False
        '
        'lciIsSA
        '
        Me.lciIsSA.Control = Me.ckUserIsSA
        Me.lciIsSA.Location = New System.Drawing.Point(334, 175)
        Me.lciIsSA.Name = "lciIsSA"
        Me.lciIsSA.Size = New System.Drawing.Size(395, 24)
        Me.lciIsSA.TextVisible = False
        '
        'lciAccountStatus
        '
        Me.lciAccountStatus.Control = Me.optAccountStatus
        Me.lciAccountStatus.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciAccountStatus.CustomizationFormText = "User Status"
        Me.lciAccountStatus.Location = New System.Drawing.Point(321, 0)
        Me.lciAccountStatus.MaxSize = New System.Drawing.Size(0, 31)
        Me.lciAccountStatus.MinSize = New System.Drawing.Size(156, 31)
        Me.lciAccountStatus.Name = "lciAccountStatus"
        Me.lciAccountStatus.Size = New System.Drawing.Size(408, 31)
        Me.lciAccountStatus.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lciAccountStatus.Text = "User Status"
        Me.lciAccountStatus.TextSize = New System.Drawing.Size(98, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cmdCancelUser
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 320)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(308, 33)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cmdOKUser
        Me.LayoutControlItem1.Location = New System.Drawing.Point(687, 320)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(257, 33)
        Me.LayoutControlItem1.TextVisible = False
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(308, 320)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(379, 33)
        '
        'gridUsers
        '
        Me.gridUsers.Location = New System.Drawing.Point(24, 72)
        Me.gridUsers.MainView = Me.viewUsers
        Me.gridUsers.Name = "gridUsers"
        Me.gridUsers.Size = New System.Drawing.Size(964, 798)
        Me.gridUsers.TabIndex = 34
        Me.gridUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewUsers})
        '
        'viewUsers
        '
        Me.viewUsers.GridControl = Me.gridUsers
        Me.viewUsers.Name = "viewUsers"
        Me.viewUsers.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        '
        'gridPractices
        '
        Me.gridPractices.Location = New System.Drawing.Point(24, 72)
        Me.gridPractices.MainView = Me.viewPractices
        Me.gridPractices.Name = "gridPractices"
        Me.gridPractices.Size = New System.Drawing.Size(964, 798)
        Me.gridPractices.TabIndex = 33
        Me.gridPractices.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewPractices})
        '
        'viewPractices
        '
        Me.viewPractices.GridControl = Me.gridPractices
        Me.viewPractices.Name = "viewPractices"
        Me.viewPractices.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
        '
        'lupPractice
        '
        Me.lupPractice.FriendlyName = ""
        Me.lupPractice.Location = New System.Drawing.Point(285, 46)
        Me.lupPractice.Name = "lupPractice"
        Me.lupPractice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.lupPractice.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lupPractice.Properties.NullText = ""
        Me.lupPractice.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupPractice.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupPractice.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupPractice.RefreshDataSourceAction = Nothing
        Me.lupPractice.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupPractice.ShowEditButton = False
        Me.lupPractice.ShowInsertButton = False
        Me.lupPractice.Size = New System.Drawing.Size(459, 20)
        Me.lupPractice.StyleController = Me.LayoutControlMain
        Me.lupPractice.TabIndex = 31
        '
        'lupUser
        '
        Me.lupUser.FriendlyName = ""
        Me.lupUser.Location = New System.Drawing.Point(285, 46)
        Me.lupUser.Name = "lupUser"
        Me.lupUser.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.lupUser.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lupUser.Properties.NullText = ""
        Me.lupUser.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupUser.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupUser.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupUser.RefreshDataSourceAction = Nothing
        Me.lupUser.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupUser.ShowEditButton = False
        Me.lupUser.ShowInsertButton = False
        Me.lupUser.Size = New System.Drawing.Size(459, 20)
        Me.lupUser.StyleController = Me.LayoutControlMain
        Me.lupUser.TabIndex = 30
        '
        'ckPWHxDays
        '
        Me.ckPWHxDays.Location = New System.Drawing.Point(202, 200)
        Me.ckPWHxDays.Name = "ckPWHxDays"
        Me.ckPWHxDays.Properties.Caption = "Do Not Allow Users To Re-Use Passwords for "
        Me.ckPWHxDays.Size = New System.Drawing.Size(282, 20)
        Me.ckPWHxDays.StyleController = Me.LayoutControlMain
        Me.ckPWHxDays.TabIndex = 18
        '
        'ckPWNumbers
        '
        Me.ckPWNumbers.Location = New System.Drawing.Point(202, 224)
        Me.ckPWNumbers.Name = "ckPWNumbers"
        Me.ckPWNumbers.Properties.Caption = "Password Must Have Numbers"
        Me.ckPWNumbers.Size = New System.Drawing.Size(602, 20)
        Me.ckPWNumbers.StyleController = Me.LayoutControlMain
        Me.ckPWNumbers.TabIndex = 10
        '
        'ckPWChars
        '
        Me.ckPWChars.Location = New System.Drawing.Point(202, 248)
        Me.ckPWChars.Name = "ckPWChars"
        Me.ckPWChars.Properties.Caption = "Password Must Have Characters"
        Me.ckPWChars.Size = New System.Drawing.Size(602, 20)
        Me.ckPWChars.StyleController = Me.LayoutControlMain
        Me.ckPWChars.TabIndex = 11
        '
        'cboPasswordCase
        '
        Me.cboPasswordCase.EditValue = "Password IS NOT Case Sensitive"
        Me.cboPasswordCase.Location = New System.Drawing.Point(463, 368)
        Me.cboPasswordCase.Name = "cboPasswordCase"
        Me.cboPasswordCase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPasswordCase.Properties.Items.AddRange(New Object() {"Password IS NOT Case Sensitive", "Password IS Case Sensitive", "Password Requires Upper and Lower Case Letters", ""})
        Me.cboPasswordCase.Size = New System.Drawing.Size(341, 20)
        Me.cboPasswordCase.StyleController = Me.LayoutControlMain
        Me.cboPasswordCase.TabIndex = 14
        '
        'ckPWHxCount
        '
        Me.ckPWHxCount.Location = New System.Drawing.Point(202, 176)
        Me.ckPWHxCount.Name = "ckPWHxCount"
        Me.ckPWHxCount.Properties.Caption = "Do Not Allow Users To Re-Use the Last "
        Me.ckPWHxCount.Size = New System.Drawing.Size(282, 20)
        Me.ckPWHxCount.StyleController = Me.LayoutControlMain
        Me.ckPWHxCount.TabIndex = 17
        '
        'udPasswordLength
        '
        Me.udPasswordLength.EditValue = New Decimal(New Integer() {7, 0, 0, 0})
        Me.udPasswordLength.Location = New System.Drawing.Point(463, 272)
        Me.udPasswordLength.Name = "udPasswordLength"
        Me.udPasswordLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udPasswordLength.Properties.IsFloatValue = False
        Me.udPasswordLength.Properties.MaskSettings.Set("mask", "d")
        Me.udPasswordLength.Properties.MaxValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.udPasswordLength.Properties.MinValue = New Decimal(New Integer() {7, 0, 0, 0})
        Me.udPasswordLength.Size = New System.Drawing.Size(75, 20)
        Me.udPasswordLength.StyleController = Me.LayoutControlMain
        Me.udPasswordLength.TabIndex = 19
        '
        'udReUsePassCount
        '
        Me.udReUsePassCount.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udReUsePassCount.Location = New System.Drawing.Point(488, 176)
        Me.udReUsePassCount.Name = "udReUsePassCount"
        Me.udReUsePassCount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udReUsePassCount.Properties.IsFloatValue = False
        Me.udReUsePassCount.Properties.MaskSettings.Set("mask", "d")
        Me.udReUsePassCount.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udReUsePassCount.Size = New System.Drawing.Size(55, 20)
        Me.udReUsePassCount.StyleController = Me.LayoutControlMain
        Me.udReUsePassCount.TabIndex = 20
        '
        'udReUsePassDays
        '
        Me.udReUsePassDays.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udReUsePassDays.Location = New System.Drawing.Point(488, 200)
        Me.udReUsePassDays.Name = "udReUsePassDays"
        Me.udReUsePassDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udReUsePassDays.Properties.IsFloatValue = False
        Me.udReUsePassDays.Properties.MaskSettings.Set("mask", "d")
        Me.udReUsePassDays.Properties.MaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.udReUsePassDays.Size = New System.Drawing.Size(55, 20)
        Me.udReUsePassDays.StyleController = Me.LayoutControlMain
        Me.udReUsePassDays.TabIndex = 21
        '
        'udInValidAttempts
        '
        Me.udInValidAttempts.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.udInValidAttempts.Location = New System.Drawing.Point(463, 296)
        Me.udInValidAttempts.Name = "udInValidAttempts"
        Me.udInValidAttempts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udInValidAttempts.Properties.IsFloatValue = False
        Me.udInValidAttempts.Properties.MaskSettings.Set("mask", "d")
        Me.udInValidAttempts.Properties.MaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.udInValidAttempts.Properties.MinValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.udInValidAttempts.Size = New System.Drawing.Size(75, 20)
        Me.udInValidAttempts.StyleController = Me.LayoutControlMain
        Me.udInValidAttempts.TabIndex = 22
        '
        'udInValidAttemptsSA
        '
        Me.udInValidAttemptsSA.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.udInValidAttemptsSA.Location = New System.Drawing.Point(463, 320)
        Me.udInValidAttemptsSA.Name = "udInValidAttemptsSA"
        Me.udInValidAttemptsSA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udInValidAttemptsSA.Properties.IsFloatValue = False
        Me.udInValidAttemptsSA.Properties.MaskSettings.Set("mask", "d")
        Me.udInValidAttemptsSA.Properties.MaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.udInValidAttemptsSA.Properties.MinValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.udInValidAttemptsSA.Size = New System.Drawing.Size(75, 20)
        Me.udInValidAttemptsSA.StyleController = Me.LayoutControlMain
        Me.udInValidAttemptsSA.TabIndex = 22
        '
        'udPwExpiresDays
        '
        Me.udPwExpiresDays.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udPwExpiresDays.Location = New System.Drawing.Point(488, 104)
        Me.udPwExpiresDays.Name = "udPwExpiresDays"
        Me.udPwExpiresDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udPwExpiresDays.Properties.IsFloatValue = False
        Me.udPwExpiresDays.Properties.MaskSettings.Set("mask", "d")
        Me.udPwExpiresDays.Properties.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        Me.udPwExpiresDays.Size = New System.Drawing.Size(55, 20)
        Me.udPwExpiresDays.StyleController = Me.LayoutControlMain
        Me.udPwExpiresDays.TabIndex = 23
        '
        'udWarnPWExpires
        '
        Me.udWarnPWExpires.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udWarnPWExpires.Location = New System.Drawing.Point(488, 128)
        Me.udWarnPWExpires.Name = "udWarnPWExpires"
        Me.udWarnPWExpires.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udWarnPWExpires.Properties.IsFloatValue = False
        Me.udWarnPWExpires.Properties.MaskSettings.Set("mask", "d")
        Me.udWarnPWExpires.Properties.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        Me.udWarnPWExpires.Size = New System.Drawing.Size(55, 20)
        Me.udWarnPWExpires.StyleController = Me.LayoutControlMain
        Me.udWarnPWExpires.TabIndex = 24
        '
        'ckPasswordExpires
        '
        Me.ckPasswordExpires.Location = New System.Drawing.Point(202, 104)
        Me.ckPasswordExpires.Name = "ckPasswordExpires"
        Me.ckPasswordExpires.Properties.Caption = "Password Expires "
        Me.ckPasswordExpires.Size = New System.Drawing.Size(282, 20)
        Me.ckPasswordExpires.StyleController = Me.LayoutControlMain
        Me.ckPasswordExpires.TabIndex = 25
        '
        'ckWarnPassExp
        '
        Me.ckWarnPassExp.Location = New System.Drawing.Point(202, 128)
        Me.ckWarnPassExp.Name = "ckWarnPassExp"
        Me.ckWarnPassExp.Properties.Caption = "Warn User if thier Password Will Expire In "
        Me.ckWarnPassExp.Size = New System.Drawing.Size(282, 20)
        Me.ckWarnPassExp.StyleController = Me.LayoutControlMain
        Me.ckWarnPassExp.TabIndex = 26
        '
        'ckWarnAccountExp
        '
        Me.ckWarnAccountExp.Location = New System.Drawing.Point(202, 152)
        Me.ckWarnAccountExp.Name = "ckWarnAccountExp"
        Me.ckWarnAccountExp.Properties.Caption = "Warn User if their Account Will Expire In"
        Me.ckWarnAccountExp.Size = New System.Drawing.Size(282, 20)
        Me.ckWarnAccountExp.StyleController = Me.LayoutControlMain
        Me.ckWarnAccountExp.TabIndex = 27
        '
        'udAcctDays
        '
        Me.udAcctDays.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.udAcctDays.Location = New System.Drawing.Point(488, 152)
        Me.udAcctDays.Name = "udAcctDays"
        Me.udAcctDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udAcctDays.Properties.IsFloatValue = False
        Me.udAcctDays.Properties.MaskSettings.Set("mask", "d")
        Me.udAcctDays.Properties.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        Me.udAcctDays.Size = New System.Drawing.Size(55, 20)
        Me.udAcctDays.StyleController = Me.LayoutControlMain
        Me.udAcctDays.TabIndex = 28
        '
        'udInvitesExpire
        '
        Me.udInvitesExpire.EditValue = New Decimal(New Integer() {14, 0, 0, 0})
        Me.udInvitesExpire.Location = New System.Drawing.Point(463, 344)
        Me.udInvitesExpire.Name = "udInvitesExpire"
        Me.udInvitesExpire.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.udInvitesExpire.Properties.IsFloatValue = False
        Me.udInvitesExpire.Properties.MaskSettings.Set("mask", "d")
        Me.udInvitesExpire.Properties.MaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.udInvitesExpire.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udInvitesExpire.Size = New System.Drawing.Size(75, 20)
        Me.udInvitesExpire.StyleController = Me.LayoutControlMain
        Me.udInvitesExpire.TabIndex = 32
        '
        'memoHIPAA
        '
        Me.memoHIPAA.EditValue = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Be Sure to Check with your HIPAA Security Officer to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ensure Compliance Before Making" &
    " These Changes!"
        Me.memoHIPAA.Enabled = False
        Me.memoHIPAA.Location = New System.Drawing.Point(190, 404)
        Me.memoHIPAA.Name = "memoHIPAA"
        Me.memoHIPAA.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlLight
        Me.memoHIPAA.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.memoHIPAA.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.memoHIPAA.Properties.Appearance.Options.UseBackColor = True
        Me.memoHIPAA.Properties.Appearance.Options.UseFont = True
        Me.memoHIPAA.Properties.Appearance.Options.UseForeColor = True
        Me.memoHIPAA.Properties.Appearance.Options.UseTextOptions = True
        Me.memoHIPAA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.memoHIPAA.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.memoHIPAA.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.memoHIPAA.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.memoHIPAA.Properties.AppearanceReadOnly.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.memoHIPAA.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.memoHIPAA.Properties.ReadOnly = True
        Me.memoHIPAA.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.memoHIPAA.Size = New System.Drawing.Size(626, 306)
        Me.memoHIPAA.StyleController = Me.LayoutControlMain
        Me.memoHIPAA.TabIndex = 261
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tabsTop})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(1012, 894)
        Me.Root.TextVisible = False
        '
        'tabsTop
        '
        Me.tabsTop.Location = New System.Drawing.Point(0, 0)
        Me.tabsTop.Name = "tabsTop"
        Me.tabsTop.SelectedTabPage = Me.lcgMasterUserList
        Me.tabsTop.Size = New System.Drawing.Size(992, 874)
        Me.tabsTop.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgPasswordPolicy, Me.lcgMasterUserList, Me.lcgTabPracticesForUser, Me.lcgTabUsersForPractice})
        '
        'lcgTabPracticesForUser
        '
        Me.lcgTabPracticesForUser.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSelectUser, Me.lciGridPractices, Me.lciCmdSavePracticesForUser, Me.EmptySpaceItem9})
        Me.lcgTabPracticesForUser.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabPracticesForUser.Name = "lcgTabPracticesForUser"
        Me.lcgTabPracticesForUser.Size = New System.Drawing.Size(968, 828)
        Me.lcgTabPracticesForUser.Text = "Practices For User"
        '
        'lciSelectUser
        '
        Me.lciSelectUser.Control = Me.lupUser
        Me.lciSelectUser.Location = New System.Drawing.Point(0, 0)
        Me.lciSelectUser.Name = "lciSelectUser"
        Me.lciSelectUser.Size = New System.Drawing.Size(724, 26)
        Me.lciSelectUser.Text = "Select User"
        Me.lciSelectUser.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciGridPractices
        '
        Me.lciGridPractices.Control = Me.gridPractices
        Me.lciGridPractices.Location = New System.Drawing.Point(0, 26)
        Me.lciGridPractices.Name = "lciGridPractices"
        Me.lciGridPractices.Size = New System.Drawing.Size(968, 802)
        Me.lciGridPractices.TextVisible = False
        '
        'lciCmdSavePracticesForUser
        '
        Me.lciCmdSavePracticesForUser.Control = Me.cmdSavePracticesForUser
        Me.lciCmdSavePracticesForUser.Location = New System.Drawing.Point(830, 0)
        Me.lciCmdSavePracticesForUser.Name = "lciCmdSavePracticesForUser"
        Me.lciCmdSavePracticesForUser.Size = New System.Drawing.Size(138, 26)
        Me.lciCmdSavePracticesForUser.TextVisible = False
        '
        'EmptySpaceItem9
        '
        Me.EmptySpaceItem9.Location = New System.Drawing.Point(724, 0)
        Me.EmptySpaceItem9.Name = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Size = New System.Drawing.Size(106, 26)
        '
        'lcgPasswordPolicy
        '
        Me.lcgPasswordPolicy.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceRightOfPP, Me.EmptySpaceLeftOfPP, Me.lciMemo, Me.EmptySpaceItem2, Me.lcgSiteSecurity})
        Me.lcgPasswordPolicy.Location = New System.Drawing.Point(0, 0)
        Me.lcgPasswordPolicy.Name = "lcgPasswordPolicy"
        Me.lcgPasswordPolicy.Size = New System.Drawing.Size(968, 828)
        Me.lcgPasswordPolicy.Text = "Password Policy"
        '
        'EmptySpaceRightOfPP
        '
        Me.EmptySpaceRightOfPP.Location = New System.Drawing.Point(796, 0)
        Me.EmptySpaceRightOfPP.Name = "EmptySpaceRightOfPP"
        Me.EmptySpaceRightOfPP.Size = New System.Drawing.Size(172, 828)
        '
        'EmptySpaceLeftOfPP
        '
        Me.EmptySpaceLeftOfPP.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceLeftOfPP.Name = "EmptySpaceLeftOfPP"
        Me.EmptySpaceLeftOfPP.Size = New System.Drawing.Size(166, 828)
        '
        'lciMemo
        '
        Me.lciMemo.Control = Me.memoHIPAA
        Me.lciMemo.Location = New System.Drawing.Point(166, 358)
        Me.lciMemo.Name = "lciMemo"
        Me.lciMemo.Size = New System.Drawing.Size(630, 310)
        Me.lciMemo.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(166, 668)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(630, 160)
        '
        'lcgSiteSecurity
        '
        Me.lcgSiteSecurity.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem6, Me.lciCkPasswordExpires, Me.lciPaswordExpiresDays, Me.lciCmdSave, Me.lciCkWarnDays, Me.lciWarnPasswordExpiresDays, Me.lciWarnUserAccountDays, Me.lciAcctExpireDays, Me.lciDoNotAllowLastXPasswords, Me.lciReUsePassCount, Me.lciCkPWHistoryDays, Me.lciReUsePassDays, Me.lciPasswordMustContainNumbers, Me.lciPasswordMustContainCharacters, Me.lciMinimumPasswordLength, Me.SimpleLabelItem2, Me.lciInvalidAttempts, Me.lblUnsuccessfulLoginAttempts, Me.lciInvalidAttempts1, Me.lblMinutes, Me.lciInvitesExpireAfter, Me.SimpleLabelItem1, Me.lciPasswordCase})
        Me.lcgSiteSecurity.Location = New System.Drawing.Point(166, 0)
        Me.lcgSiteSecurity.Name = "lcgSiteSecurity"
        Me.lcgSiteSecurity.Size = New System.Drawing.Size(630, 358)
        Me.lcgSiteSecurity.Text = "Site Security Policies"
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(500, 26)
        '
        'lciCkPasswordExpires
        '
        Me.lciCkPasswordExpires.Control = Me.ckPasswordExpires
        Me.lciCkPasswordExpires.Location = New System.Drawing.Point(0, 26)
        Me.lciCkPasswordExpires.Name = "lciCkPasswordExpires"
        Me.lciCkPasswordExpires.Size = New System.Drawing.Size(286, 24)
        Me.lciCkPasswordExpires.TextVisible = False
        '
        'lciPaswordExpiresDays
        '
        Me.lciPaswordExpiresDays.Control = Me.udPwExpiresDays
        Me.lciPaswordExpiresDays.Location = New System.Drawing.Point(286, 26)
        Me.lciPaswordExpiresDays.Name = "lciPaswordExpiresDays"
        Me.lciPaswordExpiresDays.Size = New System.Drawing.Size(320, 24)
        Me.lciPaswordExpiresDays.Text = " Days After It Was Issued"
        Me.lciPaswordExpiresDays.TextLocation = DevExpress.Utils.Locations.Right
        Me.lciPaswordExpiresDays.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciCmdSave
        '
        Me.lciCmdSave.Control = Me.cmdSave
        Me.lciCmdSave.Location = New System.Drawing.Point(500, 0)
        Me.lciCmdSave.Name = "lciCmdSave"
        Me.lciCmdSave.Size = New System.Drawing.Size(106, 26)
        Me.lciCmdSave.TextVisible = False
        '
        'lciCkWarnDays
        '
        Me.lciCkWarnDays.Control = Me.ckWarnPassExp
        Me.lciCkWarnDays.Location = New System.Drawing.Point(0, 50)
        Me.lciCkWarnDays.Name = "lciCkWarnDays"
        Me.lciCkWarnDays.Size = New System.Drawing.Size(286, 24)
        Me.lciCkWarnDays.TextVisible = False
        '
        'lciWarnPasswordExpiresDays
        '
        Me.lciWarnPasswordExpiresDays.Control = Me.udWarnPWExpires
        Me.lciWarnPasswordExpiresDays.Location = New System.Drawing.Point(286, 50)
        Me.lciWarnPasswordExpiresDays.Name = "lciWarnPasswordExpiresDays"
        Me.lciWarnPasswordExpiresDays.Size = New System.Drawing.Size(320, 24)
        Me.lciWarnPasswordExpiresDays.Text = " Days"
        Me.lciWarnPasswordExpiresDays.TextLocation = DevExpress.Utils.Locations.Right
        Me.lciWarnPasswordExpiresDays.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciWarnUserAccountDays
        '
        Me.lciWarnUserAccountDays.Control = Me.ckWarnAccountExp
        Me.lciWarnUserAccountDays.Location = New System.Drawing.Point(0, 74)
        Me.lciWarnUserAccountDays.Name = "lciWarnUserAccountDays"
        Me.lciWarnUserAccountDays.Size = New System.Drawing.Size(286, 24)
        Me.lciWarnUserAccountDays.TextVisible = False
        '
        'lciAcctExpireDays
        '
        Me.lciAcctExpireDays.Control = Me.udAcctDays
        Me.lciAcctExpireDays.Location = New System.Drawing.Point(286, 74)
        Me.lciAcctExpireDays.Name = "lciAcctExpireDays"
        Me.lciAcctExpireDays.Size = New System.Drawing.Size(320, 24)
        Me.lciAcctExpireDays.Text = " Days"
        Me.lciAcctExpireDays.TextLocation = DevExpress.Utils.Locations.Right
        Me.lciAcctExpireDays.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciDoNotAllowLastXPasswords
        '
        Me.lciDoNotAllowLastXPasswords.Control = Me.ckPWHxCount
        Me.lciDoNotAllowLastXPasswords.Location = New System.Drawing.Point(0, 98)
        Me.lciDoNotAllowLastXPasswords.Name = "lciDoNotAllowLastXPasswords"
        Me.lciDoNotAllowLastXPasswords.Size = New System.Drawing.Size(286, 24)
        Me.lciDoNotAllowLastXPasswords.TextVisible = False
        '
        'lciReUsePassCount
        '
        Me.lciReUsePassCount.Control = Me.udReUsePassCount
        Me.lciReUsePassCount.Location = New System.Drawing.Point(286, 98)
        Me.lciReUsePassCount.Name = "lciReUsePassCount"
        Me.lciReUsePassCount.Size = New System.Drawing.Size(320, 24)
        Me.lciReUsePassCount.Text = " Passwords"
        Me.lciReUsePassCount.TextLocation = DevExpress.Utils.Locations.Right
        Me.lciReUsePassCount.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciCkPWHistoryDays
        '
        Me.lciCkPWHistoryDays.Control = Me.ckPWHxDays
        Me.lciCkPWHistoryDays.Location = New System.Drawing.Point(0, 122)
        Me.lciCkPWHistoryDays.Name = "lciCkPWHistoryDays"
        Me.lciCkPWHistoryDays.Size = New System.Drawing.Size(286, 24)
        Me.lciCkPWHistoryDays.TextVisible = False
        '
        'lciReUsePassDays
        '
        Me.lciReUsePassDays.Control = Me.udReUsePassDays
        Me.lciReUsePassDays.Location = New System.Drawing.Point(286, 122)
        Me.lciReUsePassDays.Name = "lciReUsePassDays"
        Me.lciReUsePassDays.Size = New System.Drawing.Size(320, 24)
        Me.lciReUsePassDays.Text = " Days"
        Me.lciReUsePassDays.TextLocation = DevExpress.Utils.Locations.Right
        Me.lciReUsePassDays.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciPasswordMustContainNumbers
        '
        Me.lciPasswordMustContainNumbers.Control = Me.ckPWNumbers
        Me.lciPasswordMustContainNumbers.Location = New System.Drawing.Point(0, 146)
        Me.lciPasswordMustContainNumbers.Name = "lciPasswordMustContainNumbers"
        Me.lciPasswordMustContainNumbers.Size = New System.Drawing.Size(606, 24)
        Me.lciPasswordMustContainNumbers.TextVisible = False
        '
        'lciPasswordMustContainCharacters
        '
        Me.lciPasswordMustContainCharacters.Control = Me.ckPWChars
        Me.lciPasswordMustContainCharacters.Location = New System.Drawing.Point(0, 170)
        Me.lciPasswordMustContainCharacters.Name = "lciPasswordMustContainCharacters"
        Me.lciPasswordMustContainCharacters.Size = New System.Drawing.Size(606, 24)
        Me.lciPasswordMustContainCharacters.TextVisible = False
        '
        'lciMinimumPasswordLength
        '
        Me.lciMinimumPasswordLength.Control = Me.udPasswordLength
        Me.lciMinimumPasswordLength.Location = New System.Drawing.Point(0, 194)
        Me.lciMinimumPasswordLength.Name = "lciMinimumPasswordLength"
        Me.lciMinimumPasswordLength.Size = New System.Drawing.Size(340, 24)
        Me.lciMinimumPasswordLength.Text = "Passwords Must Be At Least "
        Me.lciMinimumPasswordLength.TextSize = New System.Drawing.Size(257, 13)
        '
        'SimpleLabelItem2
        '
        Me.SimpleLabelItem2.Location = New System.Drawing.Point(340, 194)
        Me.SimpleLabelItem2.Name = "SimpleLabelItem2"
        Me.SimpleLabelItem2.Size = New System.Drawing.Size(266, 24)
        Me.SimpleLabelItem2.Text = " Characters Long"
        Me.SimpleLabelItem2.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciInvalidAttempts
        '
        Me.lciInvalidAttempts.Control = Me.udInValidAttempts
        Me.lciInvalidAttempts.Location = New System.Drawing.Point(0, 218)
        Me.lciInvalidAttempts.Name = "lciInvalidAttempts"
        Me.lciInvalidAttempts.Size = New System.Drawing.Size(340, 24)
        Me.lciInvalidAttempts.Text = "Disable User Account After "
        Me.lciInvalidAttempts.TextSize = New System.Drawing.Size(257, 13)
        '
        'lblUnsuccessfulLoginAttempts
        '
        Me.lblUnsuccessfulLoginAttempts.Location = New System.Drawing.Point(340, 218)
        Me.lblUnsuccessfulLoginAttempts.Name = "lblUnsuccessfulLoginAttempts"
        Me.lblUnsuccessfulLoginAttempts.Size = New System.Drawing.Size(266, 24)
        Me.lblUnsuccessfulLoginAttempts.Text = " Unsuccessful Login Attempts"
        Me.lblUnsuccessfulLoginAttempts.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciInvalidAttempts1
        '
        Me.lciInvalidAttempts1.Control = Me.udInValidAttemptsSA
        Me.lciInvalidAttempts1.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lciInvalidAttempts1.CustomizationFormText = "Disable User Account After "
        Me.lciInvalidAttempts1.Location = New System.Drawing.Point(0, 242)
        Me.lciInvalidAttempts1.Name = "lciInvalidAttempts1"
        Me.lciInvalidAttempts1.Size = New System.Drawing.Size(340, 24)
        Me.lciInvalidAttempts1.Text = "Disable Security Admin Account for"
        Me.lciInvalidAttempts1.TextSize = New System.Drawing.Size(257, 13)
        '
        'lblMinutes
        '
        Me.lblMinutes.Location = New System.Drawing.Point(340, 242)
        Me.lblMinutes.Name = "lblMinutes"
        Me.lblMinutes.Size = New System.Drawing.Size(266, 24)
        Me.lblMinutes.Text = " Minutes after Too Many Unsuccessful Login Attempts"
        Me.lblMinutes.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciInvitesExpireAfter
        '
        Me.lciInvitesExpireAfter.Control = Me.udInvitesExpire
        Me.lciInvitesExpireAfter.Location = New System.Drawing.Point(0, 266)
        Me.lciInvitesExpireAfter.Name = "lciInvitesExpireAfter"
        Me.lciInvitesExpireAfter.Size = New System.Drawing.Size(340, 24)
        Me.lciInvitesExpireAfter.Text = "Invitations Expire After"
        Me.lciInvitesExpireAfter.TextSize = New System.Drawing.Size(257, 13)
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(340, 266)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(266, 24)
        Me.SimpleLabelItem1.Text = " Days"
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciPasswordCase
        '
        Me.lciPasswordCase.Control = Me.cboPasswordCase
        Me.lciPasswordCase.Location = New System.Drawing.Point(0, 290)
        Me.lciPasswordCase.Name = "lciPasswordCase"
        Me.lciPasswordCase.Size = New System.Drawing.Size(606, 24)
        Me.lciPasswordCase.Text = "Password Case Sensitivity"
        Me.lciPasswordCase.TextSize = New System.Drawing.Size(257, 13)
        '
        'lcgMasterUserList
        '
        Me.lcgMasterUserList.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSplitUsers, Me.lciCmdAdd, Me.lciCmdDelete, Me.EmptySpaceItem4, Me.lciCmdEdit})
        Me.lcgMasterUserList.Location = New System.Drawing.Point(0, 0)
        Me.lcgMasterUserList.Name = "lcgMasterUserList"
        Me.lcgMasterUserList.Size = New System.Drawing.Size(968, 828)
        Me.lcgMasterUserList.Text = "Master User List"
        '
        'lciSplitUsers
        '
        Me.lciSplitUsers.Control = Me.splitUsers
        Me.lciSplitUsers.Location = New System.Drawing.Point(0, 26)
        Me.lciSplitUsers.Name = "lciSplitUsers"
        Me.lciSplitUsers.Size = New System.Drawing.Size(968, 802)
        Me.lciSplitUsers.TextVisible = False
        '
        'lciCmdAdd
        '
        Me.lciCmdAdd.Control = Me.cmdAdd
        Me.lciCmdAdd.Location = New System.Drawing.Point(578, 0)
        Me.lciCmdAdd.Name = "lciCmdAdd"
        Me.lciCmdAdd.Size = New System.Drawing.Size(72, 26)
        Me.lciCmdAdd.TextVisible = False
        '
        'lciCmdDelete
        '
        Me.lciCmdDelete.Control = Me.cmdDelete
        Me.lciCmdDelete.Location = New System.Drawing.Point(733, 0)
        Me.lciCmdDelete.Name = "lciCmdDelete"
        Me.lciCmdDelete.Size = New System.Drawing.Size(235, 26)
        Me.lciCmdDelete.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(578, 26)
        '
        'lciCmdEdit
        '
        Me.lciCmdEdit.Control = Me.cmdEdit
        Me.lciCmdEdit.Location = New System.Drawing.Point(650, 0)
        Me.lciCmdEdit.Name = "lciCmdEdit"
        Me.lciCmdEdit.Size = New System.Drawing.Size(83, 26)
        Me.lciCmdEdit.TextVisible = False
        '
        'lcgTabUsersForPractice
        '
        Me.lcgTabUsersForPractice.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciSelectPractice, Me.lciGridUsers, Me.lciCmdSaveUsersForPractice, Me.EmptySpaceItem8})
        Me.lcgTabUsersForPractice.Location = New System.Drawing.Point(0, 0)
        Me.lcgTabUsersForPractice.Name = "lcgTabUsersForPractice"
        Me.lcgTabUsersForPractice.Size = New System.Drawing.Size(968, 828)
        Me.lcgTabUsersForPractice.Text = "Users For Practice"
        '
        'lciSelectPractice
        '
        Me.lciSelectPractice.Control = Me.lupPractice
        Me.lciSelectPractice.Location = New System.Drawing.Point(0, 0)
        Me.lciSelectPractice.Name = "lciSelectPractice"
        Me.lciSelectPractice.Size = New System.Drawing.Size(724, 26)
        Me.lciSelectPractice.Text = "Select Practice"
        Me.lciSelectPractice.TextSize = New System.Drawing.Size(257, 13)
        '
        'lciGridUsers
        '
        Me.lciGridUsers.Control = Me.gridUsers
        Me.lciGridUsers.Location = New System.Drawing.Point(0, 26)
        Me.lciGridUsers.Name = "lciGridUsers"
        Me.lciGridUsers.Size = New System.Drawing.Size(968, 802)
        Me.lciGridUsers.TextVisible = False
        '
        'lciCmdSaveUsersForPractice
        '
        Me.lciCmdSaveUsersForPractice.Control = Me.cmdSaveUsersForPractice
        Me.lciCmdSaveUsersForPractice.Location = New System.Drawing.Point(851, 0)
        Me.lciCmdSaveUsersForPractice.Name = "lciCmdSaveUsersForPractice"
        Me.lciCmdSaveUsersForPractice.Size = New System.Drawing.Size(117, 26)
        Me.lciCmdSaveUsersForPractice.TextVisible = False
        '
        'EmptySpaceItem8
        '
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(724, 0)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(127, 26)
        '
        'frmSecurityCenter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 894)
        Me.Controls.Add(Me.LayoutControlMain)
        Me.KeyPreview = True
        Me.Name = "frmSecurityCenter"
        Me.Text = "Security Center"
        CType(Me.LayoutControlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlMain.ResumeLayout(False)
        CType(Me.splitUsers.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitUsers.Panel1.ResumeLayout(False)
        CType(Me.splitUsers.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitUsers.Panel2.ResumeLayout(False)
        CType(Me.splitUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitUsers.ResumeLayout(False)
        CType(Me.gridMasterUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewMasterUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlUserDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlUserDetails.ResumeLayout(False)
        CType(Me.lupPracticeForUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUserImage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUseWindowsLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMobile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFullName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfirmPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCloudWindowsUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpAccountExpires.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpAccountExpires.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUserIsSA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckDB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInitialQCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInvitedOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInvitedOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInviteExpires.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpInviteExpires.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFirstLogin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFirstLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastLogin.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpLastLogin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDisableOn.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDisableOn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvitedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupSecurityTemplate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckDBA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUserMustChangePassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optAccountStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgUserDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabsUserDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTabPracticeSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPracticeStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInviteQCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUserExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInitialLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDBA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInviteDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInvitedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInviteExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLastLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSecurityProfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLupSecurityTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSelectPracticeForUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTabUserDtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgUserImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUserPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdClearImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdLoadImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgUserDetails2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciQCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFullName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConfirmPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAccountExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSecurityPin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCkUseWindows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWindowsUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCkDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUserMustChangePassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciIsSA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAccountStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridPractices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewPractices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupPractice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lupUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPWHxDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPWNumbers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPWChars.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPasswordCase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPWHxCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPasswordLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udReUsePassCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udReUsePassDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udInValidAttempts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udInValidAttemptsSA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udPwExpiresDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udWarnPWExpires.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPasswordExpires.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckWarnPassExp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckWarnAccountExp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udAcctDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udInvitesExpire.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memoHIPAA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabsTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTabPracticesForUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSelectUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGridPractices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdSavePracticesForUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgPasswordPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceRightOfPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceLeftOfPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgSiteSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCkPasswordExpires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPaswordExpiresDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCkWarnDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWarnPasswordExpiresDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciWarnUserAccountDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAcctExpireDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDoNotAllowLastXPasswords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReUsePassCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCkPWHistoryDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReUsePassDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPasswordMustContainNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPasswordMustContainCharacters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciMinimumPasswordLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInvalidAttempts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnsuccessfulLoginAttempts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInvalidAttempts1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInvitesExpireAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPasswordCase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgMasterUserList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSplitUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgTabUsersForPractice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSelectPractice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGridUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdSaveUsersForPractice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
