<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatabaseOptions
    Inherits System.Windows.Forms.Form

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
        Me.cmdTestConn = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.splitMain = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LayoutControlGrid = New DevExpress.XtraLayout.LayoutControl()
        Me.gridSQLInstances = New DevExpress.XtraGrid.GridControl()
        Me.viewSQLInstances = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cmdEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSaveChanges = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciGridSQLInstances = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciAdd = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEdit = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDelete = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdSaveChanges = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlInstanceDetails = New DevExpress.XtraLayout.LayoutControl()
        Me.txtSQLUser = New DevExpress.XtraEditors.TextEdit()
        Me.txtSQLPassword = New DevExpress.XtraEditors.TextEdit()
        Me.cmdTest = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdOK = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.txtConnectionNickname = New DevExpress.XtraEditors.TextEdit()
        Me.cboInstances = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LayoutControlGroupCxDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciUserName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPassword = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdCancel = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCmdOK = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciConnectionNickname = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciTestConnection = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInstances = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblInstances = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitMain.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMain.Panel1.SuspendLayout()
        CType(Me.splitMain.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        CType(Me.LayoutControlGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlGrid.SuspendLayout()
        CType(Me.gridSQLInstances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewSQLInstances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGridSQLInstances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdSaveChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlInstanceDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlInstanceDetails.SuspendLayout()
        CType(Me.txtSQLUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSQLPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConnectionNickname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInstances.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroupCxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCmdOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciConnectionNickname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciTestConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInstances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInstances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdTestConn
        '
        Me.cmdTestConn.Location = New System.Drawing.Point(120, 129)
        Me.cmdTestConn.Name = "cmdTestConn"
        Me.cmdTestConn.Size = New System.Drawing.Size(217, 19)
        Me.cmdTestConn.TabIndex = 11
        Me.cmdTestConn.Text = "&Test Connection / List Practices"
        Me.cmdTestConn.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Lytec Practice"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Confirm Password"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Password"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "SQL Server"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Name"
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Horizontal = False
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.LayoutControlGrid)
        Me.splitMain.Panel1.Text = "Panel1"
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.LayoutControlInstanceDetails)
        Me.splitMain.Panel2.Text = "Panel2"
        Me.splitMain.Size = New System.Drawing.Size(595, 438)
        Me.splitMain.SplitterPosition = 286
        Me.splitMain.TabIndex = 31
        '
        'LayoutControlGrid
        '
        Me.LayoutControlGrid.Controls.Add(Me.gridSQLInstances)
        Me.LayoutControlGrid.Controls.Add(Me.cmdEdit)
        Me.LayoutControlGrid.Controls.Add(Me.cmdDelete)
        Me.LayoutControlGrid.Controls.Add(Me.cmdAdd)
        Me.LayoutControlGrid.Controls.Add(Me.cmdSaveChanges)
        Me.LayoutControlGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlGrid.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGrid.Name = "LayoutControlGrid"
        Me.LayoutControlGrid.Root = Me.Root
        Me.LayoutControlGrid.Size = New System.Drawing.Size(595, 286)
        Me.LayoutControlGrid.TabIndex = 0
        Me.LayoutControlGrid.Text = "LayoutControl1"
        '
        'gridSQLInstances
        '
        Me.gridSQLInstances.Location = New System.Drawing.Point(12, 38)
        Me.gridSQLInstances.MainView = Me.viewSQLInstances
        Me.gridSQLInstances.Name = "gridSQLInstances"
        Me.gridSQLInstances.Size = New System.Drawing.Size(571, 236)
        Me.gridSQLInstances.TabIndex = 4
        Me.gridSQLInstances.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewSQLInstances})
        '
        'viewSQLInstances
        '
        Me.viewSQLInstances.GridControl = Me.gridSQLInstances
        Me.viewSQLInstances.Name = "viewSQLInstances"
        Me.viewSQLInstances.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.viewSQLInstances.OptionsView.ShowGroupPanel = False
        '
        'cmdEdit
        '
        Me.cmdEdit.ImageOptions.Image = My.Resources.Resources.edit16
        Me.cmdEdit.Location = New System.Drawing.Point(311, 12)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdEdit.Size = New System.Drawing.Size(78, 22)
        Me.cmdEdit.StyleController = Me.LayoutControlGrid
        Me.cmdEdit.TabIndex = 5
        Me.cmdEdit.Text = "Edit"
        '
        'cmdDelete
        '
        Me.cmdDelete.ImageOptions.Image = My.Resources.Resources.Delete16
        Me.cmdDelete.Location = New System.Drawing.Point(393, 12)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdDelete.Size = New System.Drawing.Size(84, 22)
        Me.cmdDelete.StyleController = Me.LayoutControlGrid
        Me.cmdDelete.TabIndex = 6
        Me.cmdDelete.Text = "Delete"
        '
        'cmdAdd
        '
        Me.cmdAdd.ImageOptions.Image = My.Resources.Resources.Add16
        Me.cmdAdd.Location = New System.Drawing.Point(231, 12)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdAdd.Size = New System.Drawing.Size(76, 22)
        Me.cmdAdd.StyleController = Me.LayoutControlGrid
        Me.cmdAdd.TabIndex = 7
        Me.cmdAdd.Text = "Add"
        '
        'cmdSaveChanges
        '
        Me.cmdSaveChanges.Enabled = False
        Me.cmdSaveChanges.ImageOptions.Image = My.Resources.Resources.Save16
        Me.cmdSaveChanges.Location = New System.Drawing.Point(481, 12)
        Me.cmdSaveChanges.Name = "cmdSaveChanges"
        Me.cmdSaveChanges.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.cmdSaveChanges.Size = New System.Drawing.Size(102, 22)
        Me.cmdSaveChanges.StyleController = Me.LayoutControlGrid
        Me.cmdSaveChanges.TabIndex = 9
        Me.cmdSaveChanges.Text = "Save"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciGridSQLInstances, Me.EmptySpaceItem4, Me.lciAdd, Me.lciEdit, Me.lciDelete, Me.lciCmdSaveChanges})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(595, 286)
        Me.Root.TextVisible = False
        '
        'lciGridSQLInstances
        '
        Me.lciGridSQLInstances.Control = Me.gridSQLInstances
        Me.lciGridSQLInstances.Location = New System.Drawing.Point(0, 26)
        Me.lciGridSQLInstances.Name = "lciGridSQLInstances"
        Me.lciGridSQLInstances.Size = New System.Drawing.Size(575, 240)
        Me.lciGridSQLInstances.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(219, 26)
        '
        'lciAdd
        '
        Me.lciAdd.Control = Me.cmdAdd
        Me.lciAdd.Location = New System.Drawing.Point(219, 0)
        Me.lciAdd.Name = "lciAdd"
        Me.lciAdd.Size = New System.Drawing.Size(80, 26)
        Me.lciAdd.TextVisible = False
        '
        'lciEdit
        '
        Me.lciEdit.Control = Me.cmdEdit
        Me.lciEdit.Location = New System.Drawing.Point(299, 0)
        Me.lciEdit.Name = "lciEdit"
        Me.lciEdit.Size = New System.Drawing.Size(82, 26)
        Me.lciEdit.TextVisible = False
        '
        'lciDelete
        '
        Me.lciDelete.Control = Me.cmdDelete
        Me.lciDelete.Location = New System.Drawing.Point(381, 0)
        Me.lciDelete.Name = "lciDelete"
        Me.lciDelete.Size = New System.Drawing.Size(88, 26)
        Me.lciDelete.TextVisible = False
        '
        'lciCmdSaveChanges
        '
        Me.lciCmdSaveChanges.Control = Me.cmdSaveChanges
        Me.lciCmdSaveChanges.Location = New System.Drawing.Point(469, 0)
        Me.lciCmdSaveChanges.Name = "lciCmdSaveChanges"
        Me.lciCmdSaveChanges.Size = New System.Drawing.Size(106, 26)
        Me.lciCmdSaveChanges.TextVisible = False
        '
        'LayoutControlInstanceDetails
        '
        Me.LayoutControlInstanceDetails.Controls.Add(Me.txtSQLUser)
        Me.LayoutControlInstanceDetails.Controls.Add(Me.txtSQLPassword)
        Me.LayoutControlInstanceDetails.Controls.Add(Me.cmdTest)
        Me.LayoutControlInstanceDetails.Controls.Add(Me.cmdOK)
        Me.LayoutControlInstanceDetails.Controls.Add(Me.cmdCancel)
        Me.LayoutControlInstanceDetails.Controls.Add(Me.txtConnectionNickname)
        Me.LayoutControlInstanceDetails.Controls.Add(Me.cboInstances)
        Me.LayoutControlInstanceDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlInstanceDetails.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlInstanceDetails.Name = "LayoutControlInstanceDetails"
        Me.LayoutControlInstanceDetails.Root = Me.LayoutControlGroupCxDetails
        Me.LayoutControlInstanceDetails.Size = New System.Drawing.Size(595, 146)
        Me.LayoutControlInstanceDetails.TabIndex = 0
        Me.LayoutControlInstanceDetails.Text = "LayoutControl1"
        '
        'txtSQLUser
        '
        Me.txtSQLUser.EditValue = "sa"
        Me.txtSQLUser.EnterMoveNextControl = True
        Me.txtSQLUser.Location = New System.Drawing.Point(118, 60)
        Me.txtSQLUser.Name = "txtSQLUser"
        Me.txtSQLUser.Size = New System.Drawing.Size(244, 20)
        Me.txtSQLUser.StyleController = Me.LayoutControlInstanceDetails
        Me.txtSQLUser.TabIndex = 5
        '
        'txtSQLPassword
        '
        Me.txtSQLPassword.EnterMoveNextControl = True
        Me.txtSQLPassword.Location = New System.Drawing.Point(118, 84)
        Me.txtSQLPassword.Name = "txtSQLPassword"
        Me.txtSQLPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSQLPassword.Size = New System.Drawing.Size(244, 20)
        Me.txtSQLPassword.StyleController = Me.LayoutControlInstanceDetails
        Me.txtSQLPassword.TabIndex = 6
        '
        'cmdTest
        '
        Me.cmdTest.Location = New System.Drawing.Point(366, 84)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(217, 22)
        Me.cmdTest.StyleController = Me.LayoutControlInstanceDetails
        Me.cmdTest.TabIndex = 7
        Me.cmdTest.Text = "Test Connection"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(429, 110)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(154, 22)
        Me.cmdOK.StyleController = Me.LayoutControlInstanceDetails
        Me.cmdOK.TabIndex = 9
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(12, 110)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(172, 22)
        Me.cmdCancel.StyleController = Me.LayoutControlInstanceDetails
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "Cancel"
        '
        'txtConnectionNickname
        '
        Me.txtConnectionNickname.EditValue = "Phoenix Database"
        Me.txtConnectionNickname.Location = New System.Drawing.Point(118, 12)
        Me.txtConnectionNickname.Name = "txtConnectionNickname"
        Me.txtConnectionNickname.Size = New System.Drawing.Size(244, 20)
        Me.txtConnectionNickname.StyleController = Me.LayoutControlInstanceDetails
        Me.txtConnectionNickname.TabIndex = 12
        '
        'cboInstances
        '
        Me.cboInstances.Location = New System.Drawing.Point(118, 36)
        Me.cboInstances.Name = "cboInstances"
        Me.cboInstances.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInstances.Size = New System.Drawing.Size(244, 20)
        Me.cboInstances.StyleController = Me.LayoutControlInstanceDetails
        Me.cboInstances.TabIndex = 13
        '
        'LayoutControlGroupCxDetails
        '
        Me.LayoutControlGroupCxDetails.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroupCxDetails.GroupBordersVisible = False
        Me.LayoutControlGroupCxDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciUserName, Me.lciPassword, Me.lciCmdCancel, Me.lciCmdOK, Me.EmptySpaceItem1, Me.lciConnectionNickname, Me.lciTestConnection, Me.lciInstances, Me.lblInstances, Me.EmptySpaceItem2, Me.EmptySpaceItem3})
        Me.LayoutControlGroupCxDetails.Name = "LayoutControlGroupCxDetails"
        Me.LayoutControlGroupCxDetails.Size = New System.Drawing.Size(595, 146)
        Me.LayoutControlGroupCxDetails.TextVisible = False
        '
        'lciUserName
        '
        Me.lciUserName.Control = Me.txtSQLUser
        Me.lciUserName.Location = New System.Drawing.Point(0, 48)
        Me.lciUserName.Name = "lciUserName"
        Me.lciUserName.Size = New System.Drawing.Size(354, 24)
        Me.lciUserName.Text = "SQL User Name"
        Me.lciUserName.TextSize = New System.Drawing.Size(102, 13)
        '
        'lciPassword
        '
        Me.lciPassword.Control = Me.txtSQLPassword
        Me.lciPassword.Location = New System.Drawing.Point(0, 72)
        Me.lciPassword.Name = "lciPassword"
        Me.lciPassword.Size = New System.Drawing.Size(354, 26)
        Me.lciPassword.Text = "SQL Password"
        Me.lciPassword.TextSize = New System.Drawing.Size(102, 13)
        '
        'lciCmdCancel
        '
        Me.lciCmdCancel.Control = Me.cmdCancel
        Me.lciCmdCancel.Location = New System.Drawing.Point(0, 98)
        Me.lciCmdCancel.Name = "lciCmdCancel"
        Me.lciCmdCancel.Size = New System.Drawing.Size(176, 28)
        Me.lciCmdCancel.TextVisible = False
        '
        'lciCmdOK
        '
        Me.lciCmdOK.Control = Me.cmdOK
        Me.lciCmdOK.Location = New System.Drawing.Point(417, 98)
        Me.lciCmdOK.Name = "lciCmdOK"
        Me.lciCmdOK.Size = New System.Drawing.Size(158, 28)
        Me.lciCmdOK.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(176, 98)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(241, 28)
        '
        'lciConnectionNickname
        '
        Me.lciConnectionNickname.Control = Me.txtConnectionNickname
        Me.lciConnectionNickname.Location = New System.Drawing.Point(0, 0)
        Me.lciConnectionNickname.Name = "lciConnectionNickname"
        Me.lciConnectionNickname.Size = New System.Drawing.Size(354, 24)
        Me.lciConnectionNickname.Text = "Connection Nickname"
        Me.lciConnectionNickname.TextSize = New System.Drawing.Size(102, 13)
        '
        'lciTestConnection
        '
        Me.lciTestConnection.Control = Me.cmdTest
        Me.lciTestConnection.Location = New System.Drawing.Point(354, 72)
        Me.lciTestConnection.Name = "lciTestConnection"
        Me.lciTestConnection.Size = New System.Drawing.Size(221, 26)
        Me.lciTestConnection.TextVisible = False
        '
        'lciInstances
        '
        Me.lciInstances.Control = Me.cboInstances
        Me.lciInstances.Location = New System.Drawing.Point(0, 24)
        Me.lciInstances.Name = "lciInstances"
        Me.lciInstances.Size = New System.Drawing.Size(354, 24)
        Me.lciInstances.Text = "SQL Instance Name"
        Me.lciInstances.TextSize = New System.Drawing.Size(102, 13)
        '
        'lblInstances
        '
        Me.lblInstances.AppearanceItemCaption.ForeColor = System.Drawing.Color.Navy
        Me.lblInstances.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblInstances.AppearanceItemCaption.Options.UseTextOptions = True
        Me.lblInstances.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblInstances.Location = New System.Drawing.Point(354, 24)
        Me.lblInstances.Name = "lblInstances"
        Me.lblInstances.Size = New System.Drawing.Size(221, 24)
        Me.lblInstances.TextSize = New System.Drawing.Size(102, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(354, 48)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(221, 24)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(354, 0)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(221, 24)
        '
        'frmDatabaseOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(595, 438)
        Me.Controls.Add(Me.splitMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatabaseOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Database Options"
        CType(Me.splitMain.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.Panel1.ResumeLayout(False)
        CType(Me.splitMain.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.Panel2.ResumeLayout(False)
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.ResumeLayout(False)
        CType(Me.LayoutControlGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlGrid.ResumeLayout(False)
        CType(Me.gridSQLInstances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewSQLInstances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGridSQLInstances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdSaveChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlInstanceDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlInstanceDetails.ResumeLayout(False)
        CType(Me.txtSQLUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSQLPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConnectionNickname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInstances.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroupCxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCmdOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciConnectionNickname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciTestConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInstances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInstances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdTestConn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents splitMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LayoutControlGrid As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents gridSQLInstances As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewSQLInstances As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lciGridSQLInstances As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlInstanceDetails As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroupCxDetails As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtSQLUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSQLPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdTest As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciUserName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPassword As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciTestConnection As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciCmdOK As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCmdCancel As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtConnectionNickname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciConnectionNickname As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lciAdd As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEdit As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciDelete As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdSaveChanges As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciCmdSaveChanges As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cboInstances As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lciInstances As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblInstances As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
End Class
