<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
    Inherits DevExpress.XtraEditors.XtraForm

    'Descendent classes overridding Dispose should call MyBase.Dispose
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Me.WizardWelcome = New DevExpress.XtraWizard.WizardControl()
        Me.wpSerial = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblSerialInstructions = New DevExpress.XtraEditors.LabelControl()
        Me.txtSerial = New DevExpress.XtraEditors.TextEdit()
        Me.lblSerialError = New DevExpress.XtraEditors.LabelControl()
        Me.wpContacting = New DevExpress.XtraWizard.WizardPage()
        Me.lblContactingStatus = New DevExpress.XtraEditors.LabelControl()
        Me.pbContacting = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.wpDetails = New DevExpress.XtraWizard.WizardPage()
        Me.layoutDetails = New DevExpress.XtraLayout.LayoutControl()
        Me.txtRegisteredName = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactName = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtZip = New DevExpress.XtraEditors.TextEdit()
        Me.txtCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtState = New DevExpress.XtraEditors.TextEdit()
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit()
        Me.txtFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtSpecialty = New DevExpress.XtraEditors.TextEdit()
        Me.layoutDetailsGroup = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciRegisteredName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciState = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciZip = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCity = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciContactName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAddress1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciAddress2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSpecialty = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciEmail = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPhone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciFax = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblDetailsError = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.wpConfirm = New DevExpress.XtraWizard.WizardPage()
        Me.memoConfirm = New DevExpress.XtraEditors.MemoEdit()
        Me.wpSubmitting = New DevExpress.XtraWizard.WizardPage()
        Me.lblSubmittingStatus = New DevExpress.XtraEditors.LabelControl()
        Me.pbSubmitting = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me.wpComplete = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.lblCompleteMessage = New DevExpress.XtraEditors.LabelControl()
        CType(Me.WizardWelcome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardWelcome.SuspendLayout()
        Me.wpSerial.SuspendLayout()
        CType(Me.txtSerial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpContacting.SuspendLayout()
        CType(Me.pbContacting.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpDetails.SuspendLayout()
        CType(Me.layoutDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutDetails.SuspendLayout()
        CType(Me.txtRegisteredName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpecialty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layoutDetailsGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRegisteredName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSpecialty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDetailsError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpConfirm.SuspendLayout()
        CType(Me.memoConfirm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpSubmitting.SuspendLayout()
        CType(Me.pbSubmitting.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpComplete.SuspendLayout()
        Me.SuspendLayout()
        '
        'WizardWelcome
        '
        Me.WizardWelcome.Controls.Add(Me.wpSerial)
        Me.WizardWelcome.Controls.Add(Me.wpContacting)
        Me.WizardWelcome.Controls.Add(Me.wpDetails)
        Me.WizardWelcome.Controls.Add(Me.wpConfirm)
        Me.WizardWelcome.Controls.Add(Me.wpSubmitting)
        Me.WizardWelcome.Controls.Add(Me.wpComplete)
        Me.WizardWelcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardWelcome.Name = "WizardWelcome"
        Me.WizardWelcome.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wpSerial, Me.wpContacting, Me.wpDetails, Me.wpConfirm, Me.wpSubmitting, Me.wpComplete})
        Me.WizardWelcome.Size = New System.Drawing.Size(598, 423)
        Me.WizardWelcome.Text = "Welcome to Phoenix! We are glad you are here!"
        Me.WizardWelcome.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wpSerial
        '
        Me.wpSerial.Controls.Add(Me.LabelControl1)
        Me.wpSerial.Controls.Add(Me.lblSerialInstructions)
        Me.wpSerial.Controls.Add(Me.txtSerial)
        Me.wpSerial.Controls.Add(Me.lblSerialError)
        Me.wpSerial.Name = "wpSerial"
        Me.wpSerial.Size = New System.Drawing.Size(538, 256)
        Me.wpSerial.Text = "Let's get you registered!"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(27, 142)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Serial Number:"
        '
        'lblSerialInstructions
        '
        Me.lblSerialInstructions.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblSerialInstructions.Location = New System.Drawing.Point(12, 12)
        Me.lblSerialInstructions.Name = "lblSerialInstructions"
        Me.lblSerialInstructions.Size = New System.Drawing.Size(514, 0)
        Me.lblSerialInstructions.TabIndex = 0
        '
        'txtSerial
        '
        Me.txtSerial.Location = New System.Drawing.Point(134, 139)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial.Properties.NullValuePrompt = "PHX-PSS-SU-YYYYMMDD-0000-XXXXXXXX"
        Me.txtSerial.Size = New System.Drawing.Size(312, 20)
        Me.txtSerial.TabIndex = 1
        '
        'lblSerialError
        '
        Me.lblSerialError.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblSerialError.Appearance.Options.UseForeColor = True
        Me.lblSerialError.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblSerialError.Location = New System.Drawing.Point(12, 176)
        Me.lblSerialError.Name = "lblSerialError"
        Me.lblSerialError.Size = New System.Drawing.Size(514, 0)
        Me.lblSerialError.TabIndex = 2
        Me.lblSerialError.Visible = False
        '
        'wpContacting
        '
        Me.wpContacting.Controls.Add(Me.lblContactingStatus)
        Me.wpContacting.Controls.Add(Me.pbContacting)
        Me.wpContacting.Name = "wpContacting"
        Me.wpContacting.Size = New System.Drawing.Size(538, 256)
        Me.wpContacting.Text = "Checking Serial Number"
        '
        'lblContactingStatus
        '
        Me.lblContactingStatus.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblContactingStatus.Location = New System.Drawing.Point(12, 80)
        Me.lblContactingStatus.Name = "lblContactingStatus"
        Me.lblContactingStatus.Size = New System.Drawing.Size(514, 0)
        Me.lblContactingStatus.TabIndex = 0
        '
        'pbContacting
        '
        Me.pbContacting.EditValue = 0
        Me.pbContacting.Location = New System.Drawing.Point(12, 106)
        Me.pbContacting.Name = "pbContacting"
        Me.pbContacting.Properties.Stopped = True
        Me.pbContacting.Size = New System.Drawing.Size(514, 18)
        Me.pbContacting.TabIndex = 1
        '
        'wpDetails
        '
        Me.wpDetails.Controls.Add(Me.layoutDetails)
        Me.wpDetails.Name = "wpDetails"
        Me.wpDetails.Size = New System.Drawing.Size(538, 256)
        Me.wpDetails.Text = "Registration Details"
        '
        'layoutDetails
        '
        Me.layoutDetails.Controls.Add(Me.txtRegisteredName)
        Me.layoutDetails.Controls.Add(Me.txtContactName)
        Me.layoutDetails.Controls.Add(Me.txtAddress1)
        Me.layoutDetails.Controls.Add(Me.txtAddress2)
        Me.layoutDetails.Controls.Add(Me.txtZip)
        Me.layoutDetails.Controls.Add(Me.txtCity)
        Me.layoutDetails.Controls.Add(Me.txtState)
        Me.layoutDetails.Controls.Add(Me.txtPhone)
        Me.layoutDetails.Controls.Add(Me.txtFax)
        Me.layoutDetails.Controls.Add(Me.txtEmail)
        Me.layoutDetails.Controls.Add(Me.txtSpecialty)
        Me.layoutDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutDetails.Location = New System.Drawing.Point(0, 0)
        Me.layoutDetails.Name = "layoutDetails"
        Me.layoutDetails.Root = Me.layoutDetailsGroup
        Me.layoutDetails.Size = New System.Drawing.Size(538, 256)
        Me.layoutDetails.TabIndex = 0
        '
        'txtRegisteredName
        '
        Me.txtRegisteredName.Location = New System.Drawing.Point(107, 12)
        Me.txtRegisteredName.Name = "txtRegisteredName"
        Me.txtRegisteredName.Size = New System.Drawing.Size(419, 20)
        Me.txtRegisteredName.StyleController = Me.layoutDetails
        Me.txtRegisteredName.TabIndex = 4
        '
        'txtContactName
        '
        Me.txtContactName.Location = New System.Drawing.Point(107, 36)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(419, 20)
        Me.txtContactName.StyleController = Me.layoutDetails
        Me.txtContactName.TabIndex = 5
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(107, 60)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(419, 20)
        Me.txtAddress1.StyleController = Me.layoutDetails
        Me.txtAddress1.TabIndex = 6
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(107, 84)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(419, 20)
        Me.txtAddress2.StyleController = Me.layoutDetails
        Me.txtAddress2.TabIndex = 7
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(107, 108)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(94, 20)
        Me.txtZip.StyleController = Me.layoutDetails
        Me.txtZip.TabIndex = 8
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(300, 108)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(77, 20)
        Me.txtCity.StyleController = Me.layoutDetails
        Me.txtCity.TabIndex = 9
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(476, 108)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(50, 20)
        Me.txtState.StyleController = Me.layoutDetails
        Me.txtState.TabIndex = 10
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(107, 156)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(160, 20)
        Me.txtPhone.StyleController = Me.layoutDetails
        Me.txtPhone.TabIndex = 11
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(366, 156)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(160, 20)
        Me.txtFax.StyleController = Me.layoutDetails
        Me.txtFax.TabIndex = 12
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(107, 132)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(419, 20)
        Me.txtEmail.StyleController = Me.layoutDetails
        Me.txtEmail.TabIndex = 13
        '
        'txtSpecialty
        '
        Me.txtSpecialty.Location = New System.Drawing.Point(107, 180)
        Me.txtSpecialty.Name = "txtSpecialty"
        Me.txtSpecialty.Size = New System.Drawing.Size(419, 20)
        Me.txtSpecialty.StyleController = Me.layoutDetails
        Me.txtSpecialty.TabIndex = 14
        '
        'layoutDetailsGroup
        '
        Me.layoutDetailsGroup.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.layoutDetailsGroup.GroupBordersVisible = False
        Me.layoutDetailsGroup.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciRegisteredName, Me.lciState, Me.lciZip, Me.lciCity, Me.lciContactName, Me.lciAddress1, Me.lciAddress2, Me.lciSpecialty, Me.lciEmail, Me.lciPhone, Me.lciFax, Me.lblDetailsError})
        Me.layoutDetailsGroup.Name = "layoutDetailsGroup"
        Me.layoutDetailsGroup.Size = New System.Drawing.Size(538, 256)
        '
        'lciRegisteredName
        '
        Me.lciRegisteredName.Control = Me.txtRegisteredName
        Me.lciRegisteredName.Location = New System.Drawing.Point(0, 0)
        Me.lciRegisteredName.Name = "lciRegisteredName"
        Me.lciRegisteredName.Size = New System.Drawing.Size(518, 24)
        Me.lciRegisteredName.Text = "Registered Name"
        Me.lciRegisteredName.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciState
        '
        Me.lciState.Control = Me.txtState
        Me.lciState.Location = New System.Drawing.Point(369, 96)
        Me.lciState.Name = "lciState"
        Me.lciState.Size = New System.Drawing.Size(149, 24)
        Me.lciState.Text = "State"
        Me.lciState.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciZip
        '
        Me.lciZip.Control = Me.txtZip
        Me.lciZip.Location = New System.Drawing.Point(0, 96)
        Me.lciZip.Name = "lciZip"
        Me.lciZip.Size = New System.Drawing.Size(193, 24)
        Me.lciZip.Text = "Zip Code"
        Me.lciZip.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciCity
        '
        Me.lciCity.Control = Me.txtCity
        Me.lciCity.Location = New System.Drawing.Point(193, 96)
        Me.lciCity.Name = "lciCity"
        Me.lciCity.Size = New System.Drawing.Size(176, 24)
        Me.lciCity.Text = "City"
        Me.lciCity.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciContactName
        '
        Me.lciContactName.Control = Me.txtContactName
        Me.lciContactName.Location = New System.Drawing.Point(0, 24)
        Me.lciContactName.Name = "lciContactName"
        Me.lciContactName.Size = New System.Drawing.Size(518, 24)
        Me.lciContactName.Text = "Contact Name"
        Me.lciContactName.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciAddress1
        '
        Me.lciAddress1.Control = Me.txtAddress1
        Me.lciAddress1.Location = New System.Drawing.Point(0, 48)
        Me.lciAddress1.Name = "lciAddress1"
        Me.lciAddress1.Size = New System.Drawing.Size(518, 24)
        Me.lciAddress1.Text = "Address"
        Me.lciAddress1.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciAddress2
        '
        Me.lciAddress2.Control = Me.txtAddress2
        Me.lciAddress2.Location = New System.Drawing.Point(0, 72)
        Me.lciAddress2.Name = "lciAddress2"
        Me.lciAddress2.Size = New System.Drawing.Size(518, 24)
        Me.lciAddress2.Text = "Address 2"
        Me.lciAddress2.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciSpecialty
        '
        Me.lciSpecialty.Control = Me.txtSpecialty
        Me.lciSpecialty.Location = New System.Drawing.Point(0, 168)
        Me.lciSpecialty.Name = "lciSpecialty"
        Me.lciSpecialty.Size = New System.Drawing.Size(518, 24)
        Me.lciSpecialty.Text = "Specialty"
        Me.lciSpecialty.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciEmail
        '
        Me.lciEmail.Control = Me.txtEmail
        Me.lciEmail.Location = New System.Drawing.Point(0, 120)
        Me.lciEmail.Name = "lciEmail"
        Me.lciEmail.Size = New System.Drawing.Size(518, 24)
        Me.lciEmail.Text = "Email"
        Me.lciEmail.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciPhone
        '
        Me.lciPhone.Control = Me.txtPhone
        Me.lciPhone.Location = New System.Drawing.Point(0, 144)
        Me.lciPhone.Name = "lciPhone"
        Me.lciPhone.Size = New System.Drawing.Size(259, 24)
        Me.lciPhone.Text = "Phone"
        Me.lciPhone.TextSize = New System.Drawing.Size(91, 13)
        '
        'lciFax
        '
        Me.lciFax.Control = Me.txtFax
        Me.lciFax.Location = New System.Drawing.Point(259, 144)
        Me.lciFax.Name = "lciFax"
        Me.lciFax.Size = New System.Drawing.Size(259, 24)
        Me.lciFax.Text = "Fax"
        Me.lciFax.TextSize = New System.Drawing.Size(91, 13)
        '
        'lblDetailsError
        '
        Me.lblDetailsError.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.lblDetailsError.AppearanceItemCaption.Options.UseForeColor = True
        Me.lblDetailsError.Location = New System.Drawing.Point(0, 192)
        Me.lblDetailsError.Name = "lblDetailsError"
        Me.lblDetailsError.Size = New System.Drawing.Size(518, 44)
        Me.lblDetailsError.TextSize = New System.Drawing.Size(91, 13)
        Me.lblDetailsError.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'wpConfirm
        '
        Me.wpConfirm.Controls.Add(Me.memoConfirm)
        Me.wpConfirm.Name = "wpConfirm"
        Me.wpConfirm.Size = New System.Drawing.Size(538, 256)
        Me.wpConfirm.Text = "Confirm Your Information"
        '
        'memoConfirm
        '
        Me.memoConfirm.Location = New System.Drawing.Point(12, 12)
        Me.memoConfirm.Name = "memoConfirm"
        Me.memoConfirm.Properties.ReadOnly = True
        Me.memoConfirm.Size = New System.Drawing.Size(514, 232)
        Me.memoConfirm.TabIndex = 0
        '
        'wpSubmitting
        '
        Me.wpSubmitting.Controls.Add(Me.lblSubmittingStatus)
        Me.wpSubmitting.Controls.Add(Me.pbSubmitting)
        Me.wpSubmitting.Name = "wpSubmitting"
        Me.wpSubmitting.Size = New System.Drawing.Size(538, 256)
        Me.wpSubmitting.Text = "Submitting Registration"
        '
        'lblSubmittingStatus
        '
        Me.lblSubmittingStatus.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblSubmittingStatus.Location = New System.Drawing.Point(12, 80)
        Me.lblSubmittingStatus.Name = "lblSubmittingStatus"
        Me.lblSubmittingStatus.Size = New System.Drawing.Size(514, 0)
        Me.lblSubmittingStatus.TabIndex = 0
        '
        'pbSubmitting
        '
        Me.pbSubmitting.EditValue = 0
        Me.pbSubmitting.Location = New System.Drawing.Point(12, 106)
        Me.pbSubmitting.Name = "pbSubmitting"
        Me.pbSubmitting.Properties.Stopped = True
        Me.pbSubmitting.Size = New System.Drawing.Size(514, 18)
        Me.pbSubmitting.TabIndex = 1
        '
        'wpComplete
        '
        Me.wpComplete.Controls.Add(Me.lblCompleteMessage)
        Me.wpComplete.Name = "wpComplete"
        Me.wpComplete.Size = New System.Drawing.Size(538, 256)
        Me.wpComplete.Text = "Registration Submitted"
        '
        'lblCompleteMessage
        '
        Me.lblCompleteMessage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblCompleteMessage.Location = New System.Drawing.Point(12, 80)
        Me.lblCompleteMessage.Name = "lblCompleteMessage"
        Me.lblCompleteMessage.Size = New System.Drawing.Size(514, 0)
        Me.lblCompleteMessage.TabIndex = 0
        '
        'frmWelcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 423)
        Me.Controls.Add(Me.WizardWelcome)
        Me.Name = "frmWelcome"
        Me.Text = "Welcome"
        CType(Me.WizardWelcome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardWelcome.ResumeLayout(False)
        Me.wpSerial.ResumeLayout(False)
        Me.wpSerial.PerformLayout()
        CType(Me.txtSerial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpContacting.ResumeLayout(False)
        CType(Me.pbContacting.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpDetails.ResumeLayout(False)
        CType(Me.layoutDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layoutDetails.ResumeLayout(False)
        CType(Me.txtRegisteredName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpecialty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layoutDetailsGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRegisteredName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSpecialty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDetailsError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpConfirm.ResumeLayout(False)
        CType(Me.memoConfirm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpSubmitting.ResumeLayout(False)
        CType(Me.pbSubmitting.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpComplete.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents WizardWelcome As DevExpress.XtraWizard.WizardControl
    Friend WithEvents wpSerial As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents wpContacting As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wpDetails As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wpConfirm As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wpSubmitting As DevExpress.XtraWizard.WizardPage
    Friend WithEvents wpComplete As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents lblSerialInstructions As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSerial As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSerialError As DevExpress.XtraEditors.LabelControl

    Friend WithEvents lblContactingStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pbContacting As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents layoutDetails As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents layoutDetailsGroup As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents txtRegisteredName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtZip As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSpecialty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lciRegisteredName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciContactName As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAddress1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciAddress2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciZip As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciCity As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciState As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciPhone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciFax As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciEmail As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lciSpecialty As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents memoConfirm As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lblSubmittingStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pbSubmitting As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents lblCompleteMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDetailsError As DevExpress.XtraLayout.SimpleLabelItem
End Class
