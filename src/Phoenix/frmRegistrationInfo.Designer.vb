<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistrationInfo
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.gridSerials = New DevExpress.XtraGrid.GridControl()
        Me.viewSerials = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtRegName = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactName = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactAddress = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactAddress2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactState = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactZip = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactSpecialty = New DevExpress.XtraEditors.TextEdit()
        Me.txtResellerName = New DevExpress.XtraEditors.TextEdit()
        Me.txtResellerID = New DevExpress.XtraEditors.TextEdit()
        Me.cmdSaveChanges = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciRegName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactAddress1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactPhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactEmail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciResellerName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciGridSerials = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactState = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactCity = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactZip = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciResellerID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactAddress2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactFax = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactSpecialty = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.cmdCheckForUpdates = New DevExpress.XtraEditors.SimpleButton()
        Me.lciCheckForUpdates = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.gridSerials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.viewSerials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactZip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactSpecialty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResellerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResellerID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRegName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciResellerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGridSerials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciResellerID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactSpecialty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCheckForUpdates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.gridSerials)
        Me.LayoutControl1.Controls.Add(Me.txtRegName)
        Me.LayoutControl1.Controls.Add(Me.txtContactName)
        Me.LayoutControl1.Controls.Add(Me.txtContactAddress)
        Me.LayoutControl1.Controls.Add(Me.txtContactAddress2)
        Me.LayoutControl1.Controls.Add(Me.txtContactCity)
        Me.LayoutControl1.Controls.Add(Me.txtContactState)
        Me.LayoutControl1.Controls.Add(Me.txtContactZip)
        Me.LayoutControl1.Controls.Add(Me.txtContactPhone)
        Me.LayoutControl1.Controls.Add(Me.txtContactFax)
        Me.LayoutControl1.Controls.Add(Me.txtContactEmail)
        Me.LayoutControl1.Controls.Add(Me.txtContactSpecialty)
        Me.LayoutControl1.Controls.Add(Me.txtResellerName)
        Me.LayoutControl1.Controls.Add(Me.txtResellerID)
        Me.LayoutControl1.Controls.Add(Me.cmdSaveChanges)
        Me.LayoutControl1.Controls.Add(Me.cmdClose)
        Me.LayoutControl1.Controls.Add(Me.cmdCheckForUpdates)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(800, 534)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'gridSerials
        '
        Me.gridSerials.Location = New System.Drawing.Point(12, 180)
        Me.gridSerials.MainView = Me.viewSerials
        Me.gridSerials.Name = "gridSerials"
        Me.gridSerials.Size = New System.Drawing.Size(776, 316)
        Me.gridSerials.TabIndex = 17
        Me.gridSerials.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.viewSerials})
        '
        'viewSerials
        '
        Me.viewSerials.GridControl = Me.gridSerials
        Me.viewSerials.Name = "viewSerials"
        Me.viewSerials.OptionsBehavior.Editable = False
        Me.viewSerials.OptionsView.ShowGroupPanel = False
        '
        'txtRegName
        '
        Me.txtRegName.Location = New System.Drawing.Point(98, 12)
        Me.txtRegName.Name = "txtRegName"
        Me.txtRegName.Properties.ReadOnly = True
        Me.txtRegName.Size = New System.Drawing.Size(690, 20)
        Me.txtRegName.StyleController = Me.LayoutControl1
        Me.txtRegName.TabIndex = 4
        '
        'txtContactName
        '
        Me.txtContactName.Location = New System.Drawing.Point(98, 36)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(690, 20)
        Me.txtContactName.StyleController = Me.LayoutControl1
        Me.txtContactName.TabIndex = 5
        '
        'txtContactAddress
        '
        Me.txtContactAddress.Location = New System.Drawing.Point(98, 60)
        Me.txtContactAddress.Name = "txtContactAddress"
        Me.txtContactAddress.Size = New System.Drawing.Size(300, 20)
        Me.txtContactAddress.StyleController = Me.LayoutControl1
        Me.txtContactAddress.TabIndex = 6
        '
        'txtContactAddress2
        '
        Me.txtContactAddress2.Location = New System.Drawing.Point(488, 60)
        Me.txtContactAddress2.Name = "txtContactAddress2"
        Me.txtContactAddress2.Size = New System.Drawing.Size(300, 20)
        Me.txtContactAddress2.StyleController = Me.LayoutControl1
        Me.txtContactAddress2.TabIndex = 7
        '
        'txtContactCity
        '
        Me.txtContactCity.Location = New System.Drawing.Point(98, 84)
        Me.txtContactCity.Name = "txtContactCity"
        Me.txtContactCity.Size = New System.Drawing.Size(300, 20)
        Me.txtContactCity.StyleController = Me.LayoutControl1
        Me.txtContactCity.TabIndex = 8
        '
        'txtContactState
        '
        Me.txtContactState.Location = New System.Drawing.Point(488, 84)
        Me.txtContactState.Name = "txtContactState"
        Me.txtContactState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContactState.Properties.MaxLength = 2
        Me.txtContactState.Size = New System.Drawing.Size(105, 20)
        Me.txtContactState.StyleController = Me.LayoutControl1
        Me.txtContactState.TabIndex = 9
        '
        'txtContactZip
        '
        Me.txtContactZip.Location = New System.Drawing.Point(683, 84)
        Me.txtContactZip.Name = "txtContactZip"
        Me.txtContactZip.Size = New System.Drawing.Size(105, 20)
        Me.txtContactZip.StyleController = Me.LayoutControl1
        Me.txtContactZip.TabIndex = 10
        '
        'txtContactPhone
        '
        Me.txtContactPhone.Location = New System.Drawing.Point(98, 108)
        Me.txtContactPhone.Name = "txtContactPhone"
        Me.txtContactPhone.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtContactPhone.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtContactPhone.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtContactPhone.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtContactPhone.Properties.UseMaskAsDisplayFormat = True
        Me.txtContactPhone.Size = New System.Drawing.Size(300, 20)
        Me.txtContactPhone.StyleController = Me.LayoutControl1
        Me.txtContactPhone.TabIndex = 11
        '
        'txtContactFax
        '
        Me.txtContactFax.Location = New System.Drawing.Point(488, 108)
        Me.txtContactFax.Name = "txtContactFax"
        Me.txtContactFax.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegularMaskManager))
        Me.txtContactFax.Properties.MaskSettings.Set("MaskManagerSignature", "ignoreMaskBlank=True")
        Me.txtContactFax.Properties.MaskSettings.Set("mask", "(\d?\d?\d?) \d\d\d-\d\d\d\d")
        Me.txtContactFax.Properties.MaskSettings.Set("saveLiterals", False)
        Me.txtContactFax.Properties.UseMaskAsDisplayFormat = True
        Me.txtContactFax.Size = New System.Drawing.Size(300, 20)
        Me.txtContactFax.StyleController = Me.LayoutControl1
        Me.txtContactFax.TabIndex = 12
        '
        'txtContactEmail
        '
        Me.txtContactEmail.Location = New System.Drawing.Point(98, 132)
        Me.txtContactEmail.Name = "txtContactEmail"
        Me.txtContactEmail.Size = New System.Drawing.Size(300, 20)
        Me.txtContactEmail.StyleController = Me.LayoutControl1
        Me.txtContactEmail.TabIndex = 13
        '
        'txtContactSpecialty
        '
        Me.txtContactSpecialty.Location = New System.Drawing.Point(488, 132)
        Me.txtContactSpecialty.Name = "txtContactSpecialty"
        Me.txtContactSpecialty.Size = New System.Drawing.Size(300, 20)
        Me.txtContactSpecialty.StyleController = Me.LayoutControl1
        Me.txtContactSpecialty.TabIndex = 14
        '
        'txtResellerName
        '
        Me.txtResellerName.Location = New System.Drawing.Point(98, 156)
        Me.txtResellerName.Name = "txtResellerName"
        Me.txtResellerName.Size = New System.Drawing.Size(300, 20)
        Me.txtResellerName.StyleController = Me.LayoutControl1
        Me.txtResellerName.TabIndex = 15
        '
        'txtResellerID
        '
        Me.txtResellerID.Location = New System.Drawing.Point(488, 156)
        Me.txtResellerID.Name = "txtResellerID"
        Me.txtResellerID.Size = New System.Drawing.Size(300, 20)
        Me.txtResellerID.StyleController = Me.LayoutControl1
        Me.txtResellerID.TabIndex = 16
        '
        'cmdSaveChanges
        '
        Me.cmdSaveChanges.Location = New System.Drawing.Point(607, 500)
        Me.cmdSaveChanges.Name = "cmdSaveChanges"
        Me.cmdSaveChanges.Size = New System.Drawing.Size(181, 22)
        Me.cmdSaveChanges.StyleController = Me.LayoutControl1
        Me.cmdSaveChanges.TabIndex = 18
        Me.cmdSaveChanges.Text = "Save Changes"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(12, 500)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(215, 22)
        Me.cmdClose.StyleController = Me.LayoutControl1
        Me.cmdClose.TabIndex = 19
        Me.cmdClose.Text = "Close"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciRegName, Me.lciContactName, Me.lciContactAddress1, Me.lciContactPhone, Me.lciContactEmail, Me.lciResellerName, Me.lciGridSerials, Me.lciContactState, Me.lciContactCity, Me.lciContactZip, Me.lciResellerID, Me.lciContactAddress2, Me.lciContactFax, Me.lciContactSpecialty, Me.LayoutControlItem2, Me.EmptySpaceItem1, Me.LayoutControlItem1, Me.lciCheckForUpdates})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(800, 534)
        Me.Root.TextVisible = False
        '
        'lciRegName
        '
        Me.lciRegName.Control = Me.txtRegName
        Me.lciRegName.Location = New System.Drawing.Point(0, 0)
        Me.lciRegName.Name = "lciRegName"
        Me.lciRegName.Size = New System.Drawing.Size(780, 24)
        Me.lciRegName.Text = "Registered Name"
        Me.lciRegName.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciContactName
        '
        Me.lciContactName.Control = Me.txtContactName
        Me.lciContactName.Location = New System.Drawing.Point(0, 24)
        Me.lciContactName.Name = "lciContactName"
        Me.lciContactName.Size = New System.Drawing.Size(780, 24)
        Me.lciContactName.Text = "Contact Name"
        Me.lciContactName.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciContactAddress1
        '
        Me.lciContactAddress1.Control = Me.txtContactAddress
        Me.lciContactAddress1.Location = New System.Drawing.Point(0, 48)
        Me.lciContactAddress1.Name = "lciContactAddress1"
        Me.lciContactAddress1.Size = New System.Drawing.Size(390, 24)
        Me.lciContactAddress1.Text = "Address 1"
        Me.lciContactAddress1.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciContactPhone
        '
        Me.lciContactPhone.Control = Me.txtContactPhone
        Me.lciContactPhone.Location = New System.Drawing.Point(0, 96)
        Me.lciContactPhone.Name = "lciContactPhone"
        Me.lciContactPhone.Size = New System.Drawing.Size(390, 24)
        Me.lciContactPhone.Text = "Phone"
        Me.lciContactPhone.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciContactEmail
        '
        Me.lciContactEmail.Control = Me.txtContactEmail
        Me.lciContactEmail.Location = New System.Drawing.Point(0, 120)
        Me.lciContactEmail.Name = "lciContactEmail"
        Me.lciContactEmail.Size = New System.Drawing.Size(390, 24)
        Me.lciContactEmail.Text = "Email"
        Me.lciContactEmail.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciResellerName
        '
        Me.lciResellerName.Control = Me.txtResellerName
        Me.lciResellerName.Location = New System.Drawing.Point(0, 144)
        Me.lciResellerName.Name = "lciResellerName"
        Me.lciResellerName.Size = New System.Drawing.Size(390, 24)
        Me.lciResellerName.Text = "Reseller Name"
        Me.lciResellerName.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciGridSerials
        '
        Me.lciGridSerials.Control = Me.gridSerials
        Me.lciGridSerials.Location = New System.Drawing.Point(0, 168)
        Me.lciGridSerials.Name = "lciGridSerials"
        Me.lciGridSerials.Size = New System.Drawing.Size(780, 320)
        Me.lciGridSerials.TextVisible = False
        '
        'lciContactState
        '
        Me.lciContactState.Control = Me.txtContactState
        Me.lciContactState.Location = New System.Drawing.Point(390, 72)
        Me.lciContactState.Name = "lciContactState"
        Me.lciContactState.Size = New System.Drawing.Size(195, 24)
        Me.lciContactState.Text = "State"
        Me.lciContactState.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciContactCity
        '
        Me.lciContactCity.Control = Me.txtContactCity
        Me.lciContactCity.Location = New System.Drawing.Point(0, 72)
        Me.lciContactCity.Name = "lciContactCity"
        Me.lciContactCity.Size = New System.Drawing.Size(390, 24)
        Me.lciContactCity.Text = "City"
        Me.lciContactCity.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciContactZip
        '
        Me.lciContactZip.Control = Me.txtContactZip
        Me.lciContactZip.Location = New System.Drawing.Point(585, 72)
        Me.lciContactZip.Name = "lciContactZip"
        Me.lciContactZip.Size = New System.Drawing.Size(195, 24)
        Me.lciContactZip.Text = "Zip"
        Me.lciContactZip.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciResellerID
        '
        Me.lciResellerID.Control = Me.txtResellerID
        Me.lciResellerID.Location = New System.Drawing.Point(390, 144)
        Me.lciResellerID.Name = "lciResellerID"
        Me.lciResellerID.Size = New System.Drawing.Size(390, 24)
        Me.lciResellerID.Text = "Reseller ID"
        Me.lciResellerID.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciContactAddress2
        '
        Me.lciContactAddress2.Control = Me.txtContactAddress2
        Me.lciContactAddress2.Location = New System.Drawing.Point(390, 48)
        Me.lciContactAddress2.Name = "lciContactAddress2"
        Me.lciContactAddress2.Size = New System.Drawing.Size(390, 24)
        Me.lciContactAddress2.Text = "Address 2"
        Me.lciContactAddress2.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciContactFax
        '
        Me.lciContactFax.Control = Me.txtContactFax
        Me.lciContactFax.Location = New System.Drawing.Point(390, 96)
        Me.lciContactFax.Name = "lciContactFax"
        Me.lciContactFax.Size = New System.Drawing.Size(390, 24)
        Me.lciContactFax.Text = "Fax"
        Me.lciContactFax.TextSize = New System.Drawing.Size(82, 13)
        '
        'lciContactSpecialty
        '
        Me.lciContactSpecialty.Control = Me.txtContactSpecialty
        Me.lciContactSpecialty.Location = New System.Drawing.Point(390, 120)
        Me.lciContactSpecialty.Name = "lciContactSpecialty"
        Me.lciContactSpecialty.Size = New System.Drawing.Size(390, 24)
        Me.lciContactSpecialty.Text = "Specialty"
        Me.lciContactSpecialty.TextSize = New System.Drawing.Size(82, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cmdClose
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 488)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(219, 26)
        Me.LayoutControlItem2.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(219, 488)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(184, 26)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cmdSaveChanges
        Me.LayoutControlItem1.Location = New System.Drawing.Point(595, 488)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(185, 26)
        Me.LayoutControlItem1.TextVisible = False
        '
        'cmdCheckForUpdates
        '
        Me.cmdCheckForUpdates.Location = New System.Drawing.Point(415, 500)
        Me.cmdCheckForUpdates.Name = "cmdCheckForUpdates"
        Me.cmdCheckForUpdates.Size = New System.Drawing.Size(188, 22)
        Me.cmdCheckForUpdates.StyleController = Me.LayoutControl1
        Me.cmdCheckForUpdates.TabIndex = 20
        Me.cmdCheckForUpdates.Text = "Check for Updates"
        '
        'lciCheckForUpdates
        '
        Me.lciCheckForUpdates.Control = Me.cmdCheckForUpdates
        Me.lciCheckForUpdates.Location = New System.Drawing.Point(403, 488)
        Me.lciCheckForUpdates.Name = "lciCheckForUpdates"
        Me.lciCheckForUpdates.Size = New System.Drawing.Size(192, 26)
        Me.lciCheckForUpdates.TextVisible = False
        '
        'frmRegistrationInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 534)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "frmRegistrationInfo"
        Me.Text = "Registration Information"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.gridSerials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.viewSerials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactSpecialty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResellerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResellerID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRegName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciResellerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGridSerials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciResellerID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactSpecialty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCheckForUpdates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtRegName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactZip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactSpecialty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtResellerName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtResellerID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciRegName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactAddress1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactAddress2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactCity As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactState As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactZip As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactPhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactFax As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactEmail As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactSpecialty As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciResellerName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciResellerID As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gridSerials As DevExpress.XtraGrid.GridControl
    Friend WithEvents viewSerials As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdSaveChanges As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciGridSerials As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmdCheckForUpdates As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lciCheckForUpdates As DevExpress.XtraLayout.LayoutControlItem
End Class
