Partial Class frmEligibility
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim GroupBoxButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim GroupBoxButtonImageOptions2 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.LayoutControlEligibility = New DevExpress.XtraLayout.LayoutControl()
        Me.lupInsurance = New Phoenix.phxLookupEdit()
        Me.rtbByCoverage = New DevExpress.XtraRichEdit.RichEditControl()
        Me.rtfReturnedHTML = New DevExpress.XtraRichEdit.RichEditControl()
        Me.sluExistingPatientQCode = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txt270 = New DevExpress.XtraEditors.MemoEdit()
        Me.rtfResults = New DevExpress.XtraRichEdit.RichEditControl()
        Me.dtpNewPatientDOB = New DevExpress.XtraEditors.DateEdit()
        Me.txtNewPatientLast = New DevExpress.XtraEditors.TextEdit()
        Me.txtNewPatientFirst = New DevExpress.XtraEditors.TextEdit()
        Me.cboNewPatientGender = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtNewPatientSubscriberID = New DevExpress.XtraEditors.TextEdit()
        Me.cmdNewPatientClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdNewPatientCheckNow = New DevExpress.XtraEditors.SimpleButton()
        Me.cboProvider = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmdCreatePatient = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.txtNewPatientInsName = New DevExpress.XtraEditors.TextEdit()
        Me.txtNewPatientInsPayerID = New DevExpress.XtraEditors.TextEdit()
        Me.txtProviderLast = New DevExpress.XtraEditors.TextEdit()
        Me.txtProviderFirst = New DevExpress.XtraEditors.TextEdit()
        Me.txtProviderMiddle = New DevExpress.XtraEditors.TextEdit()
        Me.txtProviderNPI = New DevExpress.XtraEditors.TextEdit()
        Me.txtProviderTaxID = New DevExpress.XtraEditors.TextEdit()
        Me.txt271 = New DevExpress.XtraEditors.MemoEdit()
        Me.cmdMake270 = New DevExpress.XtraEditors.SimpleButton()
        Me.txtNewInsuranceName = New DevExpress.XtraEditors.TextEdit()
        Me.txtNewInsurancePayerID = New DevExpress.XtraEditors.TextEdit()
        Me.txtNewInsuranceFirstName = New DevExpress.XtraEditors.TextEdit()
        Me.dtpNewInsuranceDOB = New DevExpress.XtraEditors.DateEdit()
        Me.cboNewInsuranceGender = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtNewInsuranceLastName = New DevExpress.XtraEditors.TextEdit()
        Me.txtNewInsuranceSubscriberID = New DevExpress.XtraEditors.TextEdit()
        Me.cmdNewInsuranceClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdNewInsCheckNow = New DevExpress.XtraEditors.SimpleButton()
        Me.txtExistingPatientPayerName = New DevExpress.XtraEditors.TextEdit()
        Me.txtExistingPatientPayerID = New DevExpress.XtraEditors.TextEdit()
        Me.txtExistingPatientLastName = New DevExpress.XtraEditors.TextEdit()
        Me.txtExistingPatientFirstName = New DevExpress.XtraEditors.TextEdit()
        Me.cboExistingPatientGender = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.dtpExistingPatientDOB = New DevExpress.XtraEditors.DateEdit()
        Me.txtExistingPatientSubscriberID = New DevExpress.XtraEditors.TextEdit()
        Me.cmdExistingPatientClearFields = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdExistingPatientCheckNow = New DevExpress.XtraEditors.SimpleButton()
        Me.txtNewPatientMiddle = New DevExpress.XtraEditors.TextEdit()
        Me.txtNewInsuranceMiddle = New DevExpress.XtraEditors.TextEdit()
        Me.txtExistingPatientMiddle = New DevExpress.XtraEditors.TextEdit()
        Me.lcgRoot = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lcgResults = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciCloseResults = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciCreatePatientFromResult = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tabbedControlGroupResults = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.lcgHTMLReport = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciRTFResults = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcg270 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lci270 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciRefresh270 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lci271 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgReturnedHTML = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciReturnedHTML = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgByCoverage = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciRTBByCoverage = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgCheck = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.tcgPatientEligibility = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.lcgNewPatient = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciPatientFirstName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPatientLastName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciDOB = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciGender = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciSubscriberID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewPatientClearFields = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewPatientCheckNow = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInsuranceName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciInsurancePayerID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciPatientMiddle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNPInsuranceCompany = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgNewPatientNewInsurance = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciNewInsuranceName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewInsPatientFirst = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewInsPatientDOB = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewInsPatientGender = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewInsPatientLastName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewInsurancePayerID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewInsPatientID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewInsuranceClearFields = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewInsuranceCheckNow = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciNewInsPatientMiddle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgExistingPatient = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.lciExistingPatientLastName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExistingPatientDOB = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExistingPatientSubscriberID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExistingPatient = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExistingPatientPayerName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExistingPatientPayerID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExistingPatientClearFields = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExistingPatientCheckNow = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExistingPatientGender = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExistingPatientFirstName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciExistingPatientMiddle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lcgProviderDetails = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lciProviderLast = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciProviderNPI = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciProviderTaxID = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciroviderFirstName = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciProviderMiddle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lciProvider = New DevExpress.XtraLayout.LayoutControlItem()
        Me.cdl271 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.LayoutControlEligibility, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControlEligibility.SuspendLayout()
        CType(Me.lupInsurance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sluExistingPatientQCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt270.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpNewPatientDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpNewPatientDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewPatientLast.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewPatientFirst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNewPatientGender.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewPatientSubscriberID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewPatientInsName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewPatientInsPayerID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProviderLast.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProviderFirst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProviderMiddle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProviderNPI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProviderTaxID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt271.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewInsuranceName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewInsurancePayerID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewInsuranceFirstName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpNewInsuranceDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpNewInsuranceDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNewInsuranceGender.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewInsuranceLastName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewInsuranceSubscriberID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExistingPatientPayerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExistingPatientPayerID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExistingPatientLastName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExistingPatientFirstName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboExistingPatientGender.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExistingPatientDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpExistingPatientDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExistingPatientSubscriberID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewPatientMiddle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewInsuranceMiddle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExistingPatientMiddle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCloseResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciCreatePatientFromResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabbedControlGroupResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgHTMLReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRTFResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcg270, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lci270, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRefresh270, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lci271, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgReturnedHTML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciReturnedHTML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgByCoverage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciRTBByCoverage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tcgPatientEligibility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgNewPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatientFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatientLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciSubscriberID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewPatientClearFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewPatientCheckNow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInsuranceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciInsurancePayerID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciPatientMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNPInsuranceCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgNewPatientNewInsurance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewInsuranceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewInsPatientFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewInsPatientDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewInsPatientGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewInsPatientLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewInsurancePayerID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewInsPatientID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewInsuranceClearFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewInsuranceCheckNow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciNewInsPatientMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgExistingPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatientLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatientDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatientSubscriberID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatientPayerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatientPayerID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatientClearFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatientCheckNow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatientGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatientFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciExistingPatientMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lcgProviderDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProviderLast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProviderNPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProviderTaxID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciroviderFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProviderMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lciProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlEligibility
        '
        Me.LayoutControlEligibility.Controls.Add(Me.lupInsurance)
        Me.LayoutControlEligibility.Controls.Add(Me.rtbByCoverage)
        Me.LayoutControlEligibility.Controls.Add(Me.rtfReturnedHTML)
        Me.LayoutControlEligibility.Controls.Add(Me.sluExistingPatientQCode)
        Me.LayoutControlEligibility.Controls.Add(Me.txt270)
        Me.LayoutControlEligibility.Controls.Add(Me.rtfResults)
        Me.LayoutControlEligibility.Controls.Add(Me.dtpNewPatientDOB)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewPatientLast)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewPatientFirst)
        Me.LayoutControlEligibility.Controls.Add(Me.cboNewPatientGender)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewPatientSubscriberID)
        Me.LayoutControlEligibility.Controls.Add(Me.cmdNewPatientClearFields)
        Me.LayoutControlEligibility.Controls.Add(Me.cmdNewPatientCheckNow)
        Me.LayoutControlEligibility.Controls.Add(Me.cboProvider)
        Me.LayoutControlEligibility.Controls.Add(Me.cmdCreatePatient)
        Me.LayoutControlEligibility.Controls.Add(Me.cmdClose)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewPatientInsName)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewPatientInsPayerID)
        Me.LayoutControlEligibility.Controls.Add(Me.txtProviderLast)
        Me.LayoutControlEligibility.Controls.Add(Me.txtProviderFirst)
        Me.LayoutControlEligibility.Controls.Add(Me.txtProviderMiddle)
        Me.LayoutControlEligibility.Controls.Add(Me.txtProviderNPI)
        Me.LayoutControlEligibility.Controls.Add(Me.txtProviderTaxID)
        Me.LayoutControlEligibility.Controls.Add(Me.txt271)
        Me.LayoutControlEligibility.Controls.Add(Me.cmdMake270)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewInsuranceName)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewInsurancePayerID)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewInsuranceFirstName)
        Me.LayoutControlEligibility.Controls.Add(Me.dtpNewInsuranceDOB)
        Me.LayoutControlEligibility.Controls.Add(Me.cboNewInsuranceGender)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewInsuranceLastName)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewInsuranceSubscriberID)
        Me.LayoutControlEligibility.Controls.Add(Me.cmdNewInsuranceClearFields)
        Me.LayoutControlEligibility.Controls.Add(Me.cmdNewInsCheckNow)
        Me.LayoutControlEligibility.Controls.Add(Me.txtExistingPatientPayerName)
        Me.LayoutControlEligibility.Controls.Add(Me.txtExistingPatientPayerID)
        Me.LayoutControlEligibility.Controls.Add(Me.txtExistingPatientLastName)
        Me.LayoutControlEligibility.Controls.Add(Me.txtExistingPatientFirstName)
        Me.LayoutControlEligibility.Controls.Add(Me.cboExistingPatientGender)
        Me.LayoutControlEligibility.Controls.Add(Me.dtpExistingPatientDOB)
        Me.LayoutControlEligibility.Controls.Add(Me.txtExistingPatientSubscriberID)
        Me.LayoutControlEligibility.Controls.Add(Me.cmdExistingPatientClearFields)
        Me.LayoutControlEligibility.Controls.Add(Me.cmdExistingPatientCheckNow)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewPatientMiddle)
        Me.LayoutControlEligibility.Controls.Add(Me.txtNewInsuranceMiddle)
        Me.LayoutControlEligibility.Controls.Add(Me.txtExistingPatientMiddle)
        Me.LayoutControlEligibility.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControlEligibility.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlEligibility.Name = "LayoutControlEligibility"
        Me.LayoutControlEligibility.Root = Me.lcgRoot
        Me.LayoutControlEligibility.Size = New System.Drawing.Size(956, 906)
        Me.LayoutControlEligibility.TabIndex = 0
        Me.LayoutControlEligibility.Text = "LayoutControl1"
        '
        'lupInsurance
        '
        Me.lupInsurance.Location = New System.Drawing.Point(181, 131)
        Me.lupInsurance.Name = "lupInsurance"
        Me.lupInsurance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lupInsurance.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.lupInsurance.Properties.NullText = ""
        Me.lupInsurance.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.lupInsurance.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.[True]
        Me.lupInsurance.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.lupInsurance.SearchColumns = New String() {"QCODE", "DISPLAY_NAME"}
        Me.lupInsurance.ShowEditButton = False
        Me.lupInsurance.ShowInsertButton = False
        Me.lupInsurance.Size = New System.Drawing.Size(159, 20)
        Me.lupInsurance.StyleController = Me.LayoutControlEligibility
        Me.lupInsurance.TabIndex = 51
        '
        'rtbByCoverage
        '
        Me.rtbByCoverage.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.rtbByCoverage.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.rtbByCoverage.Location = New System.Drawing.Point(36, 403)
        Me.rtbByCoverage.Name = "rtbByCoverage"
        Me.rtbByCoverage.Options.DocumentSaveOptions.CurrentFormat = DevExpress.XtraRichEdit.DocumentFormat.PlainText
        Me.rtbByCoverage.Size = New System.Drawing.Size(884, 441)
        Me.rtbByCoverage.TabIndex = 50
        '
        'rtfReturnedHTML
        '
        Me.rtfReturnedHTML.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.rtfReturnedHTML.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.rtfReturnedHTML.Location = New System.Drawing.Point(36, 403)
        Me.rtfReturnedHTML.Name = "rtfReturnedHTML"
        Me.rtfReturnedHTML.Options.DocumentSaveOptions.CurrentFormat = DevExpress.XtraRichEdit.DocumentFormat.PlainText
        Me.rtfReturnedHTML.Size = New System.Drawing.Size(884, 441)
        Me.rtfReturnedHTML.TabIndex = 49
        '
        'sluExistingPatientQCode
        '
        Me.sluExistingPatientQCode.Location = New System.Drawing.Point(181, 131)
        Me.sluExistingPatientQCode.Name = "sluExistingPatientQCode"
        Me.sluExistingPatientQCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.sluExistingPatientQCode.Properties.NullText = ""
        Me.sluExistingPatientQCode.Properties.PopupView = Me.GridView1
        Me.sluExistingPatientQCode.Size = New System.Drawing.Size(739, 20)
        Me.sluExistingPatientQCode.StyleController = Me.LayoutControlEligibility
        Me.sluExistingPatientQCode.TabIndex = 36
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'txt270
        '
        Me.txt270.Location = New System.Drawing.Point(36, 403)
        Me.txt270.Name = "txt270"
        Me.txt270.Size = New System.Drawing.Size(884, 415)
        Me.txt270.StyleController = Me.LayoutControlEligibility
        Me.txt270.TabIndex = 16
        '
        'rtfResults
        '
        Me.rtfResults.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.rtfResults.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.rtfResults.Location = New System.Drawing.Point(36, 403)
        Me.rtfResults.Name = "rtfResults"
        Me.rtfResults.Options.DocumentSaveOptions.CurrentFormat = DevExpress.XtraRichEdit.DocumentFormat.PlainText
        Me.rtfResults.Size = New System.Drawing.Size(884, 441)
        Me.rtfResults.TabIndex = 13
        '
        'dtpNewPatientDOB
        '
        Me.dtpNewPatientDOB.EditValue = Nothing
        Me.dtpNewPatientDOB.Location = New System.Drawing.Point(181, 203)
        Me.dtpNewPatientDOB.Name = "dtpNewPatientDOB"
        Me.dtpNewPatientDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.dtpNewPatientDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.dtpNewPatientDOB.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpNewPatientDOB.Size = New System.Drawing.Size(739, 20)
        Me.dtpNewPatientDOB.StyleController = Me.LayoutControlEligibility
        Me.dtpNewPatientDOB.TabIndex = 7
        '
        'txtNewPatientLast
        '
        Me.txtNewPatientLast.Location = New System.Drawing.Point(181, 179)
        Me.txtNewPatientLast.Name = "txtNewPatientLast"
        Me.txtNewPatientLast.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewPatientLast.Size = New System.Drawing.Size(739, 20)
        Me.txtNewPatientLast.StyleController = Me.LayoutControlEligibility
        Me.txtNewPatientLast.TabIndex = 4
        '
        'txtNewPatientFirst
        '
        Me.txtNewPatientFirst.EditValue = ""
        Me.txtNewPatientFirst.Location = New System.Drawing.Point(181, 155)
        Me.txtNewPatientFirst.Name = "txtNewPatientFirst"
        Me.txtNewPatientFirst.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewPatientFirst.Size = New System.Drawing.Size(517, 20)
        Me.txtNewPatientFirst.StyleController = Me.LayoutControlEligibility
        Me.txtNewPatientFirst.TabIndex = 5
        '
        'cboNewPatientGender
        '
        Me.cboNewPatientGender.Location = New System.Drawing.Point(181, 227)
        Me.cboNewPatientGender.Name = "cboNewPatientGender"
        Me.cboNewPatientGender.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.cboNewPatientGender.Properties.Items.AddRange(New Object() {"Female", "Male", "Unknown"})
        Me.cboNewPatientGender.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboNewPatientGender.Size = New System.Drawing.Size(739, 20)
        Me.cboNewPatientGender.StyleController = Me.LayoutControlEligibility
        Me.cboNewPatientGender.TabIndex = 8
        '
        'txtNewPatientSubscriberID
        '
        Me.txtNewPatientSubscriberID.Location = New System.Drawing.Point(181, 251)
        Me.txtNewPatientSubscriberID.Name = "txtNewPatientSubscriberID"
        Me.txtNewPatientSubscriberID.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewPatientSubscriberID.Size = New System.Drawing.Size(739, 20)
        Me.txtNewPatientSubscriberID.StyleController = Me.LayoutControlEligibility
        Me.txtNewPatientSubscriberID.TabIndex = 9
        '
        'cmdNewPatientClearFields
        '
        Me.cmdNewPatientClearFields.Location = New System.Drawing.Point(36, 275)
        Me.cmdNewPatientClearFields.Name = "cmdNewPatientClearFields"
        Me.cmdNewPatientClearFields.Size = New System.Drawing.Size(439, 22)
        Me.cmdNewPatientClearFields.StyleController = Me.LayoutControlEligibility
        Me.cmdNewPatientClearFields.TabIndex = 10
        Me.cmdNewPatientClearFields.Text = "Clear Fields"
        '
        'cmdNewPatientCheckNow
        '
        Me.cmdNewPatientCheckNow.Enabled = False
        Me.cmdNewPatientCheckNow.Location = New System.Drawing.Point(479, 275)
        Me.cmdNewPatientCheckNow.Name = "cmdNewPatientCheckNow"
        Me.cmdNewPatientCheckNow.Size = New System.Drawing.Size(441, 22)
        Me.cmdNewPatientCheckNow.StyleController = Me.LayoutControlEligibility
        Me.cmdNewPatientCheckNow.TabIndex = 11
        Me.cmdNewPatientCheckNow.Text = "Check Now"
        '
        'cboProvider
        '
        Me.cboProvider.Location = New System.Drawing.Point(157, 41)
        Me.cboProvider.Name = "cboProvider"
        Me.cboProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.cboProvider.Size = New System.Drawing.Size(787, 20)
        Me.cboProvider.StyleController = Me.LayoutControlEligibility
        Me.cboProvider.TabIndex = 12
        '
        'cmdCreatePatient
        '
        Me.cmdCreatePatient.Enabled = False
        Me.cmdCreatePatient.Location = New System.Drawing.Point(480, 860)
        Me.cmdCreatePatient.Name = "cmdCreatePatient"
        Me.cmdCreatePatient.Size = New System.Drawing.Size(452, 22)
        Me.cmdCreatePatient.StyleController = Me.LayoutControlEligibility
        Me.cmdCreatePatient.TabIndex = 14
        Me.cmdCreatePatient.Text = "Create Patient from Result"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(24, 860)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(452, 22)
        Me.cmdClose.StyleController = Me.LayoutControlEligibility
        Me.cmdClose.TabIndex = 15
        Me.cmdClose.Text = "C&lose"
        '
        'txtNewPatientInsName
        '
        Me.txtNewPatientInsName.Location = New System.Drawing.Point(489, 131)
        Me.txtNewPatientInsName.Name = "txtNewPatientInsName"
        Me.txtNewPatientInsName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewPatientInsName.Size = New System.Drawing.Size(209, 20)
        Me.txtNewPatientInsName.StyleController = Me.LayoutControlEligibility
        Me.txtNewPatientInsName.TabIndex = 17
        '
        'txtNewPatientInsPayerID
        '
        Me.txtNewPatientInsPayerID.Location = New System.Drawing.Point(847, 131)
        Me.txtNewPatientInsPayerID.Name = "txtNewPatientInsPayerID"
        Me.txtNewPatientInsPayerID.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewPatientInsPayerID.Size = New System.Drawing.Size(73, 20)
        Me.txtNewPatientInsPayerID.StyleController = Me.LayoutControlEligibility
        Me.txtNewPatientInsPayerID.TabIndex = 18
        '
        'txtProviderLast
        '
        Me.txtProviderLast.Location = New System.Drawing.Point(157, 12)
        Me.txtProviderLast.Name = "txtProviderLast"
        Me.txtProviderLast.Size = New System.Drawing.Size(155, 20)
        Me.txtProviderLast.StyleController = Me.LayoutControlEligibility
        Me.txtProviderLast.TabIndex = 19
        '
        'txtProviderFirst
        '
        Me.txtProviderFirst.Location = New System.Drawing.Point(461, 12)
        Me.txtProviderFirst.Name = "txtProviderFirst"
        Me.txtProviderFirst.Size = New System.Drawing.Size(155, 20)
        Me.txtProviderFirst.StyleController = Me.LayoutControlEligibility
        Me.txtProviderFirst.TabIndex = 20
        '
        'txtProviderMiddle
        '
        Me.txtProviderMiddle.Location = New System.Drawing.Point(765, 12)
        Me.txtProviderMiddle.Name = "txtProviderMiddle"
        Me.txtProviderMiddle.Size = New System.Drawing.Size(155, 20)
        Me.txtProviderMiddle.StyleController = Me.LayoutControlEligibility
        Me.txtProviderMiddle.TabIndex = 21
        '
        'txtProviderNPI
        '
        Me.txtProviderNPI.Location = New System.Drawing.Point(157, 36)
        Me.txtProviderNPI.Name = "txtProviderNPI"
        Me.txtProviderNPI.Size = New System.Drawing.Size(303, 20)
        Me.txtProviderNPI.StyleController = Me.LayoutControlEligibility
        Me.txtProviderNPI.TabIndex = 22
        '
        'txtProviderTaxID
        '
        Me.txtProviderTaxID.Location = New System.Drawing.Point(609, 36)
        Me.txtProviderTaxID.Name = "txtProviderTaxID"
        Me.txtProviderTaxID.Size = New System.Drawing.Size(311, 20)
        Me.txtProviderTaxID.StyleController = Me.LayoutControlEligibility
        Me.txtProviderTaxID.TabIndex = 23
        '
        'txt271
        '
        Me.txt271.Location = New System.Drawing.Point(36, 403)
        Me.txt271.Name = "txt271"
        Me.txt271.Size = New System.Drawing.Size(884, 441)
        Me.txt271.StyleController = Me.LayoutControlEligibility
        Me.txt271.TabIndex = 24
        '
        'cmdMake270
        '
        Me.cmdMake270.Location = New System.Drawing.Point(36, 822)
        Me.cmdMake270.Name = "cmdMake270"
        Me.cmdMake270.Size = New System.Drawing.Size(884, 22)
        Me.cmdMake270.StyleController = Me.LayoutControlEligibility
        Me.cmdMake270.TabIndex = 25
        Me.cmdMake270.Text = "Refresh"
        '
        'txtNewInsuranceName
        '
        Me.txtNewInsuranceName.Location = New System.Drawing.Point(181, 131)
        Me.txtNewInsuranceName.Name = "txtNewInsuranceName"
        Me.txtNewInsuranceName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewInsuranceName.Size = New System.Drawing.Size(294, 20)
        Me.txtNewInsuranceName.StyleController = Me.LayoutControlEligibility
        Me.txtNewInsuranceName.TabIndex = 26
        '
        'txtNewInsurancePayerID
        '
        Me.txtNewInsurancePayerID.Location = New System.Drawing.Point(624, 131)
        Me.txtNewInsurancePayerID.Name = "txtNewInsurancePayerID"
        Me.txtNewInsurancePayerID.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewInsurancePayerID.Size = New System.Drawing.Size(296, 20)
        Me.txtNewInsurancePayerID.StyleController = Me.LayoutControlEligibility
        Me.txtNewInsurancePayerID.TabIndex = 27
        '
        'txtNewInsuranceFirstName
        '
        Me.txtNewInsuranceFirstName.Location = New System.Drawing.Point(181, 155)
        Me.txtNewInsuranceFirstName.Name = "txtNewInsuranceFirstName"
        Me.txtNewInsuranceFirstName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewInsuranceFirstName.Size = New System.Drawing.Size(540, 20)
        Me.txtNewInsuranceFirstName.StyleController = Me.LayoutControlEligibility
        Me.txtNewInsuranceFirstName.TabIndex = 28
        '
        'dtpNewInsuranceDOB
        '
        Me.dtpNewInsuranceDOB.EditValue = Nothing
        Me.dtpNewInsuranceDOB.Location = New System.Drawing.Point(181, 203)
        Me.dtpNewInsuranceDOB.Name = "dtpNewInsuranceDOB"
        Me.dtpNewInsuranceDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.dtpNewInsuranceDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.dtpNewInsuranceDOB.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpNewInsuranceDOB.Size = New System.Drawing.Size(739, 20)
        Me.dtpNewInsuranceDOB.StyleController = Me.LayoutControlEligibility
        Me.dtpNewInsuranceDOB.TabIndex = 30
        '
        'cboNewInsuranceGender
        '
        Me.cboNewInsuranceGender.Location = New System.Drawing.Point(181, 227)
        Me.cboNewInsuranceGender.Name = "cboNewInsuranceGender"
        Me.cboNewInsuranceGender.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.cboNewInsuranceGender.Properties.Items.AddRange(New Object() {"Female", "Male", "Unknown"})
        Me.cboNewInsuranceGender.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboNewInsuranceGender.Size = New System.Drawing.Size(739, 20)
        Me.cboNewInsuranceGender.StyleController = Me.LayoutControlEligibility
        Me.cboNewInsuranceGender.TabIndex = 31
        '
        'txtNewInsuranceLastName
        '
        Me.txtNewInsuranceLastName.Location = New System.Drawing.Point(181, 179)
        Me.txtNewInsuranceLastName.Name = "txtNewInsuranceLastName"
        Me.txtNewInsuranceLastName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewInsuranceLastName.Size = New System.Drawing.Size(739, 20)
        Me.txtNewInsuranceLastName.StyleController = Me.LayoutControlEligibility
        Me.txtNewInsuranceLastName.TabIndex = 32
        '
        'txtNewInsuranceSubscriberID
        '
        Me.txtNewInsuranceSubscriberID.Location = New System.Drawing.Point(181, 251)
        Me.txtNewInsuranceSubscriberID.Name = "txtNewInsuranceSubscriberID"
        Me.txtNewInsuranceSubscriberID.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewInsuranceSubscriberID.Size = New System.Drawing.Size(739, 20)
        Me.txtNewInsuranceSubscriberID.StyleController = Me.LayoutControlEligibility
        Me.txtNewInsuranceSubscriberID.TabIndex = 33
        '
        'cmdNewInsuranceClearFields
        '
        Me.cmdNewInsuranceClearFields.Location = New System.Drawing.Point(36, 275)
        Me.cmdNewInsuranceClearFields.Name = "cmdNewInsuranceClearFields"
        Me.cmdNewInsuranceClearFields.Size = New System.Drawing.Size(439, 22)
        Me.cmdNewInsuranceClearFields.StyleController = Me.LayoutControlEligibility
        Me.cmdNewInsuranceClearFields.TabIndex = 34
        Me.cmdNewInsuranceClearFields.Text = "Clear Fields"
        '
        'cmdNewInsCheckNow
        '
        Me.cmdNewInsCheckNow.Location = New System.Drawing.Point(479, 275)
        Me.cmdNewInsCheckNow.Name = "cmdNewInsCheckNow"
        Me.cmdNewInsCheckNow.Size = New System.Drawing.Size(441, 22)
        Me.cmdNewInsCheckNow.StyleController = Me.LayoutControlEligibility
        Me.cmdNewInsCheckNow.TabIndex = 35
        Me.cmdNewInsCheckNow.Text = "Check Now"
        '
        'txtExistingPatientPayerName
        '
        Me.txtExistingPatientPayerName.Location = New System.Drawing.Point(181, 251)
        Me.txtExistingPatientPayerName.Name = "txtExistingPatientPayerName"
        Me.txtExistingPatientPayerName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExistingPatientPayerName.Size = New System.Drawing.Size(294, 20)
        Me.txtExistingPatientPayerName.StyleController = Me.LayoutControlEligibility
        Me.txtExistingPatientPayerName.TabIndex = 37
        '
        'txtExistingPatientPayerID
        '
        Me.txtExistingPatientPayerID.Location = New System.Drawing.Point(624, 251)
        Me.txtExistingPatientPayerID.Name = "txtExistingPatientPayerID"
        Me.txtExistingPatientPayerID.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExistingPatientPayerID.Size = New System.Drawing.Size(296, 20)
        Me.txtExistingPatientPayerID.StyleController = Me.LayoutControlEligibility
        Me.txtExistingPatientPayerID.TabIndex = 38
        '
        'txtExistingPatientLastName
        '
        Me.txtExistingPatientLastName.Location = New System.Drawing.Point(181, 179)
        Me.txtExistingPatientLastName.Name = "txtExistingPatientLastName"
        Me.txtExistingPatientLastName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExistingPatientLastName.Size = New System.Drawing.Size(739, 20)
        Me.txtExistingPatientLastName.StyleController = Me.LayoutControlEligibility
        Me.txtExistingPatientLastName.TabIndex = 39
        '
        'txtExistingPatientFirstName
        '
        Me.txtExistingPatientFirstName.Location = New System.Drawing.Point(181, 155)
        Me.txtExistingPatientFirstName.Name = "txtExistingPatientFirstName"
        Me.txtExistingPatientFirstName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExistingPatientFirstName.Size = New System.Drawing.Size(540, 20)
        Me.txtExistingPatientFirstName.StyleController = Me.LayoutControlEligibility
        Me.txtExistingPatientFirstName.TabIndex = 40
        '
        'cboExistingPatientGender
        '
        Me.cboExistingPatientGender.Location = New System.Drawing.Point(181, 203)
        Me.cboExistingPatientGender.Name = "cboExistingPatientGender"
        Me.cboExistingPatientGender.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.cboExistingPatientGender.Properties.Items.AddRange(New Object() {"Female", "Male", "Unknown"})
        Me.cboExistingPatientGender.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboExistingPatientGender.Size = New System.Drawing.Size(294, 20)
        Me.cboExistingPatientGender.StyleController = Me.LayoutControlEligibility
        Me.cboExistingPatientGender.TabIndex = 41
        '
        'dtpExistingPatientDOB
        '
        Me.dtpExistingPatientDOB.EditValue = Nothing
        Me.dtpExistingPatientDOB.Location = New System.Drawing.Point(624, 203)
        Me.dtpExistingPatientDOB.Name = "dtpExistingPatientDOB"
        Me.dtpExistingPatientDOB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.dtpExistingPatientDOB.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.dtpExistingPatientDOB.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dtpExistingPatientDOB.Size = New System.Drawing.Size(296, 20)
        Me.dtpExistingPatientDOB.StyleController = Me.LayoutControlEligibility
        Me.dtpExistingPatientDOB.TabIndex = 42
        '
        'txtExistingPatientSubscriberID
        '
        Me.txtExistingPatientSubscriberID.Location = New System.Drawing.Point(181, 227)
        Me.txtExistingPatientSubscriberID.Name = "txtExistingPatientSubscriberID"
        Me.txtExistingPatientSubscriberID.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExistingPatientSubscriberID.Size = New System.Drawing.Size(739, 20)
        Me.txtExistingPatientSubscriberID.StyleController = Me.LayoutControlEligibility
        Me.txtExistingPatientSubscriberID.TabIndex = 43
        '
        'cmdExistingPatientClearFields
        '
        Me.cmdExistingPatientClearFields.Location = New System.Drawing.Point(36, 275)
        Me.cmdExistingPatientClearFields.Name = "cmdExistingPatientClearFields"
        Me.cmdExistingPatientClearFields.Size = New System.Drawing.Size(439, 22)
        Me.cmdExistingPatientClearFields.StyleController = Me.LayoutControlEligibility
        Me.cmdExistingPatientClearFields.TabIndex = 44
        Me.cmdExistingPatientClearFields.Text = "Clear Fields"
        '
        'cmdExistingPatientCheckNow
        '
        Me.cmdExistingPatientCheckNow.Location = New System.Drawing.Point(479, 275)
        Me.cmdExistingPatientCheckNow.Name = "cmdExistingPatientCheckNow"
        Me.cmdExistingPatientCheckNow.Size = New System.Drawing.Size(441, 22)
        Me.cmdExistingPatientCheckNow.StyleController = Me.LayoutControlEligibility
        Me.cmdExistingPatientCheckNow.TabIndex = 45
        Me.cmdExistingPatientCheckNow.Text = "Check Now"
        '
        'txtNewPatientMiddle
        '
        Me.txtNewPatientMiddle.Location = New System.Drawing.Point(847, 155)
        Me.txtNewPatientMiddle.Name = "txtNewPatientMiddle"
        Me.txtNewPatientMiddle.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewPatientMiddle.Properties.MaxLength = 1
        Me.txtNewPatientMiddle.Size = New System.Drawing.Size(73, 20)
        Me.txtNewPatientMiddle.StyleController = Me.LayoutControlEligibility
        Me.txtNewPatientMiddle.TabIndex = 46
        '
        'txtNewInsuranceMiddle
        '
        Me.txtNewInsuranceMiddle.Location = New System.Drawing.Point(870, 155)
        Me.txtNewInsuranceMiddle.Name = "txtNewInsuranceMiddle"
        Me.txtNewInsuranceMiddle.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewInsuranceMiddle.Properties.MaxLength = 1
        Me.txtNewInsuranceMiddle.Size = New System.Drawing.Size(50, 20)
        Me.txtNewInsuranceMiddle.StyleController = Me.LayoutControlEligibility
        Me.txtNewInsuranceMiddle.TabIndex = 47
        '
        'txtExistingPatientMiddle
        '
        Me.txtExistingPatientMiddle.Location = New System.Drawing.Point(870, 155)
        Me.txtExistingPatientMiddle.Name = "txtExistingPatientMiddle"
        Me.txtExistingPatientMiddle.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExistingPatientMiddle.Properties.MaxLength = 1
        Me.txtExistingPatientMiddle.Size = New System.Drawing.Size(50, 20)
        Me.txtExistingPatientMiddle.StyleController = Me.LayoutControlEligibility
        Me.txtExistingPatientMiddle.TabIndex = 48
        '
        'lcgRoot
        '
        Me.lcgRoot.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.lcgRoot.GroupBordersVisible = False
        Me.lcgRoot.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgResults, Me.lcgCheck, Me.lcgProviderDetails, Me.lciProvider})
        Me.lcgRoot.Name = "Root"
        Me.lcgRoot.Size = New System.Drawing.Size(956, 906)
        Me.lcgRoot.TextVisible = False
        '
        'lcgResults
        '
        Me.lcgResults.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Print", True, GroupBoxButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1), New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Save", True, GroupBoxButtonImageOptions2, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.lcgResults.ExpandButtonMode = DevExpress.Utils.Controls.ExpandButtonMode.Inverted
        Me.lcgResults.ExpandButtonVisible = True
        Me.lcgResults.ExpandOnDoubleClick = True
        Me.lcgResults.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.lcgResults.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciCloseResults, Me.lciCreatePatientFromResult, Me.tabbedControlGroupResults})
        Me.lcgResults.Location = New System.Drawing.Point(0, 323)
        Me.lcgResults.Name = "lcgResults"
        Me.lcgResults.Size = New System.Drawing.Size(936, 563)
        Me.lcgResults.Text = "Results"
        '
        'lciCloseResults
        '
        Me.lciCloseResults.Control = Me.cmdClose
        Me.lciCloseResults.Location = New System.Drawing.Point(0, 491)
        Me.lciCloseResults.Name = "lciCloseResults"
        Me.lciCloseResults.Size = New System.Drawing.Size(456, 26)
        Me.lciCloseResults.TextVisible = False
        '
        'lciCreatePatientFromResult
        '
        Me.lciCreatePatientFromResult.Control = Me.cmdCreatePatient
        Me.lciCreatePatientFromResult.Location = New System.Drawing.Point(456, 491)
        Me.lciCreatePatientFromResult.Name = "lciCreatePatientFromResult"
        Me.lciCreatePatientFromResult.Size = New System.Drawing.Size(456, 26)
        Me.lciCreatePatientFromResult.TextVisible = False
        '
        'tabbedControlGroupResults
        '
        Me.tabbedControlGroupResults.Location = New System.Drawing.Point(0, 0)
        Me.tabbedControlGroupResults.Name = "tabbedControlGroupResults"
        Me.tabbedControlGroupResults.SelectedTabPage = Me.lcgHTMLReport
        Me.tabbedControlGroupResults.Size = New System.Drawing.Size(912, 491)
        Me.tabbedControlGroupResults.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcg270, Me.LayoutControlGroup3, Me.lcgReturnedHTML, Me.lcgHTMLReport, Me.lcgByCoverage})
        Me.tabbedControlGroupResults.Text = "ANSI 270 File"
        '
        'lcgHTMLReport
        '
        Me.lcgHTMLReport.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciRTFResults})
        Me.lcgHTMLReport.Location = New System.Drawing.Point(0, 0)
        Me.lcgHTMLReport.Name = "lcgHTMLReport"
        Me.lcgHTMLReport.Size = New System.Drawing.Size(888, 445)
        Me.lcgHTMLReport.Text = "Report by Services"
        '
        'lciRTFResults
        '
        Me.lciRTFResults.Control = Me.rtfResults
        Me.lciRTFResults.Location = New System.Drawing.Point(0, 0)
        Me.lciRTFResults.Name = "lciRTFResults"
        Me.lciRTFResults.Size = New System.Drawing.Size(888, 445)
        Me.lciRTFResults.TextVisible = False
        '
        'lcg270
        '
        Me.lcg270.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lci270, Me.lciRefresh270})
        Me.lcg270.Location = New System.Drawing.Point(0, 0)
        Me.lcg270.Name = "lcg270"
        Me.lcg270.Size = New System.Drawing.Size(888, 445)
        Me.lcg270.Text = "270 File Sent"
        '
        'lci270
        '
        Me.lci270.Control = Me.txt270
        Me.lci270.Location = New System.Drawing.Point(0, 0)
        Me.lci270.MinSize = New System.Drawing.Size(114, 150)
        Me.lci270.Name = "lci270"
        Me.lci270.Size = New System.Drawing.Size(888, 419)
        Me.lci270.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lci270.TextVisible = False
        '
        'lciRefresh270
        '
        Me.lciRefresh270.Control = Me.cmdMake270
        Me.lciRefresh270.Location = New System.Drawing.Point(0, 419)
        Me.lciRefresh270.Name = "lciRefresh270"
        Me.lciRefresh270.Size = New System.Drawing.Size(888, 26)
        Me.lciRefresh270.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lci271})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(888, 445)
        Me.LayoutControlGroup3.Text = "271 File Received"
        '
        'lci271
        '
        Me.lci271.Control = Me.txt271
        Me.lci271.Location = New System.Drawing.Point(0, 0)
        Me.lci271.Name = "lci271"
        Me.lci271.Size = New System.Drawing.Size(888, 445)
        Me.lci271.Text = "271 File"
        Me.lci271.TextVisible = False
        '
        'lcgReturnedHTML
        '
        Me.lcgReturnedHTML.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciReturnedHTML})
        Me.lcgReturnedHTML.Location = New System.Drawing.Point(0, 0)
        Me.lcgReturnedHTML.Name = "lcgReturnedHTML"
        Me.lcgReturnedHTML.Size = New System.Drawing.Size(888, 445)
        Me.lcgReturnedHTML.Text = "Response"
        '
        'lciReturnedHTML
        '
        Me.lciReturnedHTML.Control = Me.rtfReturnedHTML
        Me.lciReturnedHTML.Location = New System.Drawing.Point(0, 0)
        Me.lciReturnedHTML.Name = "lciReturnedHTML"
        Me.lciReturnedHTML.Size = New System.Drawing.Size(888, 445)
        Me.lciReturnedHTML.TextVisible = False
        '
        'lcgByCoverage
        '
        Me.lcgByCoverage.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciRTBByCoverage})
        Me.lcgByCoverage.Location = New System.Drawing.Point(0, 0)
        Me.lcgByCoverage.Name = "lcgByCoverage"
        Me.lcgByCoverage.Size = New System.Drawing.Size(888, 445)
        Me.lcgByCoverage.Text = "Report By Coverage"
        '
        'lciRTBByCoverage
        '
        Me.lciRTBByCoverage.Control = Me.rtbByCoverage
        Me.lciRTBByCoverage.Location = New System.Drawing.Point(0, 0)
        Me.lciRTBByCoverage.Name = "lciRTBByCoverage"
        Me.lciRTBByCoverage.Size = New System.Drawing.Size(888, 445)
        Me.lciRTBByCoverage.TextVisible = False
        '
        'lcgCheck
        '
        Me.lcgCheck.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.tcgPatientEligibility})
        Me.lcgCheck.Location = New System.Drawing.Point(0, 53)
        Me.lcgCheck.Name = "lcgCheck"
        Me.lcgCheck.Size = New System.Drawing.Size(936, 270)
        Me.lcgCheck.Text = "Check Eligibility"
        '
        'tcgPatientEligibility
        '
        Me.tcgPatientEligibility.Location = New System.Drawing.Point(0, 0)
        Me.tcgPatientEligibility.Name = "tcgPatientEligibility"
        Me.tcgPatientEligibility.SelectedTabPage = Me.lcgNewPatient
        Me.tcgPatientEligibility.Size = New System.Drawing.Size(912, 226)
        Me.tcgPatientEligibility.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lcgNewPatient, Me.lcgNewPatientNewInsurance, Me.lcgExistingPatient})
        '
        'lcgNewPatient
        '
        Me.lcgNewPatient.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciPatientFirstName, Me.lciPatientLastName, Me.lciDOB, Me.lciGender, Me.lciSubscriberID, Me.lciNewPatientClearFields, Me.lciNewPatientCheckNow, Me.lciInsuranceName, Me.lciInsurancePayerID, Me.lciPatientMiddle, Me.lciNPInsuranceCompany})
        Me.lcgNewPatient.Location = New System.Drawing.Point(0, 0)
        Me.lcgNewPatient.Name = "lcgNewPatient"
        Me.lcgNewPatient.Size = New System.Drawing.Size(888, 180)
        Me.lcgNewPatient.Text = "New Patient"
        '
        'lciPatientFirstName
        '
        Me.lciPatientFirstName.Control = Me.txtNewPatientFirst
        Me.lciPatientFirstName.Location = New System.Drawing.Point(0, 24)
        Me.lciPatientFirstName.Name = "lciPatientFirstName"
        Me.lciPatientFirstName.Size = New System.Drawing.Size(666, 24)
        Me.lciPatientFirstName.Text = "Patient First Name"
        Me.lciPatientFirstName.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciPatientLastName
        '
        Me.lciPatientLastName.Control = Me.txtNewPatientLast
        Me.lciPatientLastName.Location = New System.Drawing.Point(0, 48)
        Me.lciPatientLastName.Name = "lciPatientLastName"
        Me.lciPatientLastName.Size = New System.Drawing.Size(888, 24)
        Me.lciPatientLastName.Text = "Patient Last Name"
        Me.lciPatientLastName.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciDOB
        '
        Me.lciDOB.Control = Me.dtpNewPatientDOB
        Me.lciDOB.Location = New System.Drawing.Point(0, 72)
        Me.lciDOB.Name = "lciDOB"
        Me.lciDOB.Size = New System.Drawing.Size(888, 24)
        Me.lciDOB.Text = "Date of Birth"
        Me.lciDOB.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciGender
        '
        Me.lciGender.Control = Me.cboNewPatientGender
        Me.lciGender.Location = New System.Drawing.Point(0, 96)
        Me.lciGender.Name = "lciGender"
        Me.lciGender.Size = New System.Drawing.Size(888, 24)
        Me.lciGender.Text = "Gender"
        Me.lciGender.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciSubscriberID
        '
        Me.lciSubscriberID.Control = Me.txtNewPatientSubscriberID
        Me.lciSubscriberID.Location = New System.Drawing.Point(0, 120)
        Me.lciSubscriberID.Name = "lciSubscriberID"
        Me.lciSubscriberID.Size = New System.Drawing.Size(888, 24)
        Me.lciSubscriberID.Text = "Subscriber ID"
        Me.lciSubscriberID.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciNewPatientClearFields
        '
        Me.lciNewPatientClearFields.Control = Me.cmdNewPatientClearFields
        Me.lciNewPatientClearFields.Location = New System.Drawing.Point(0, 144)
        Me.lciNewPatientClearFields.Name = "lciNewPatientClearFields"
        Me.lciNewPatientClearFields.Size = New System.Drawing.Size(443, 36)
        Me.lciNewPatientClearFields.TextVisible = False
        '
        'lciNewPatientCheckNow
        '
        Me.lciNewPatientCheckNow.Control = Me.cmdNewPatientCheckNow
        Me.lciNewPatientCheckNow.Location = New System.Drawing.Point(443, 144)
        Me.lciNewPatientCheckNow.Name = "lciNewPatientCheckNow"
        Me.lciNewPatientCheckNow.Size = New System.Drawing.Size(445, 36)
        Me.lciNewPatientCheckNow.TextVisible = False
        '
        'lciInsuranceName
        '
        Me.lciInsuranceName.Control = Me.txtNewPatientInsName
        Me.lciInsuranceName.Location = New System.Drawing.Point(308, 0)
        Me.lciInsuranceName.Name = "lciInsuranceName"
        Me.lciInsuranceName.Size = New System.Drawing.Size(358, 24)
        Me.lciInsuranceName.Text = "Insurance Name"
        Me.lciInsuranceName.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciInsurancePayerID
        '
        Me.lciInsurancePayerID.Control = Me.txtNewPatientInsPayerID
        Me.lciInsurancePayerID.Location = New System.Drawing.Point(666, 0)
        Me.lciInsurancePayerID.Name = "lciInsurancePayerID"
        Me.lciInsurancePayerID.Size = New System.Drawing.Size(222, 24)
        Me.lciInsurancePayerID.Text = "Payer ID"
        Me.lciInsurancePayerID.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciPatientMiddle
        '
        Me.lciPatientMiddle.Control = Me.txtNewPatientMiddle
        Me.lciPatientMiddle.Location = New System.Drawing.Point(666, 24)
        Me.lciPatientMiddle.Name = "lciPatientMiddle"
        Me.lciPatientMiddle.Size = New System.Drawing.Size(222, 24)
        Me.lciPatientMiddle.Text = "Middle Initial"
        Me.lciPatientMiddle.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciNPInsuranceCompany
        '
        Me.lciNPInsuranceCompany.Control = Me.lupInsurance
        Me.lciNPInsuranceCompany.Location = New System.Drawing.Point(0, 0)
        Me.lciNPInsuranceCompany.Name = "lciNPInsuranceCompany"
        Me.lciNPInsuranceCompany.Size = New System.Drawing.Size(308, 24)
        Me.lciNPInsuranceCompany.Text = "Insurance Company"
        Me.lciNPInsuranceCompany.TextSize = New System.Drawing.Size(141, 13)
        '
        'lcgNewPatientNewInsurance
        '
        Me.lcgNewPatientNewInsurance.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciNewInsuranceName, Me.lciNewInsPatientFirst, Me.lciNewInsPatientDOB, Me.lciNewInsPatientGender, Me.lciNewInsPatientLastName, Me.lciNewInsurancePayerID, Me.lciNewInsPatientID, Me.lciNewInsuranceClearFields, Me.lciNewInsuranceCheckNow, Me.lciNewInsPatientMiddle})
        Me.lcgNewPatientNewInsurance.Location = New System.Drawing.Point(0, 0)
        Me.lcgNewPatientNewInsurance.Name = "lcgNewPatientNewInsurance"
        Me.lcgNewPatientNewInsurance.Size = New System.Drawing.Size(888, 180)
        Me.lcgNewPatientNewInsurance.Text = "New Patient and New Insurance"
        '
        'lciNewInsuranceName
        '
        Me.lciNewInsuranceName.Control = Me.txtNewInsuranceName
        Me.lciNewInsuranceName.Location = New System.Drawing.Point(0, 0)
        Me.lciNewInsuranceName.Name = "lciNewInsuranceName"
        Me.lciNewInsuranceName.Size = New System.Drawing.Size(443, 24)
        Me.lciNewInsuranceName.Text = "Insurance Company Name"
        Me.lciNewInsuranceName.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciNewInsPatientFirst
        '
        Me.lciNewInsPatientFirst.Control = Me.txtNewInsuranceFirstName
        Me.lciNewInsPatientFirst.Location = New System.Drawing.Point(0, 24)
        Me.lciNewInsPatientFirst.Name = "lciNewInsPatientFirst"
        Me.lciNewInsPatientFirst.Size = New System.Drawing.Size(689, 24)
        Me.lciNewInsPatientFirst.Text = "First Name"
        Me.lciNewInsPatientFirst.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciNewInsPatientDOB
        '
        Me.lciNewInsPatientDOB.Control = Me.dtpNewInsuranceDOB
        Me.lciNewInsPatientDOB.Location = New System.Drawing.Point(0, 72)
        Me.lciNewInsPatientDOB.Name = "lciNewInsPatientDOB"
        Me.lciNewInsPatientDOB.Size = New System.Drawing.Size(888, 24)
        Me.lciNewInsPatientDOB.Text = "Date of Birth"
        Me.lciNewInsPatientDOB.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciNewInsPatientGender
        '
        Me.lciNewInsPatientGender.Control = Me.cboNewInsuranceGender
        Me.lciNewInsPatientGender.Location = New System.Drawing.Point(0, 96)
        Me.lciNewInsPatientGender.Name = "lciNewInsPatientGender"
        Me.lciNewInsPatientGender.Size = New System.Drawing.Size(888, 24)
        Me.lciNewInsPatientGender.Text = "Gender"
        Me.lciNewInsPatientGender.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciNewInsPatientLastName
        '
        Me.lciNewInsPatientLastName.Control = Me.txtNewInsuranceLastName
        Me.lciNewInsPatientLastName.Location = New System.Drawing.Point(0, 48)
        Me.lciNewInsPatientLastName.Name = "lciNewInsPatientLastName"
        Me.lciNewInsPatientLastName.Size = New System.Drawing.Size(888, 24)
        Me.lciNewInsPatientLastName.Text = "Last Name"
        Me.lciNewInsPatientLastName.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciNewInsurancePayerID
        '
        Me.lciNewInsurancePayerID.Control = Me.txtNewInsurancePayerID
        Me.lciNewInsurancePayerID.Location = New System.Drawing.Point(443, 0)
        Me.lciNewInsurancePayerID.Name = "lciNewInsurancePayerID"
        Me.lciNewInsurancePayerID.Size = New System.Drawing.Size(445, 24)
        Me.lciNewInsurancePayerID.Text = "Insurance Company Payer ID"
        Me.lciNewInsurancePayerID.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciNewInsPatientID
        '
        Me.lciNewInsPatientID.Control = Me.txtNewInsuranceSubscriberID
        Me.lciNewInsPatientID.Location = New System.Drawing.Point(0, 120)
        Me.lciNewInsPatientID.Name = "lciNewInsPatientID"
        Me.lciNewInsPatientID.Size = New System.Drawing.Size(888, 24)
        Me.lciNewInsPatientID.Text = "Subscriber ID"
        Me.lciNewInsPatientID.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciNewInsuranceClearFields
        '
        Me.lciNewInsuranceClearFields.Control = Me.cmdNewInsuranceClearFields
        Me.lciNewInsuranceClearFields.Location = New System.Drawing.Point(0, 144)
        Me.lciNewInsuranceClearFields.Name = "lciNewInsuranceClearFields"
        Me.lciNewInsuranceClearFields.Size = New System.Drawing.Size(443, 36)
        Me.lciNewInsuranceClearFields.TextVisible = False
        '
        'lciNewInsuranceCheckNow
        '
        Me.lciNewInsuranceCheckNow.Control = Me.cmdNewInsCheckNow
        Me.lciNewInsuranceCheckNow.Location = New System.Drawing.Point(443, 144)
        Me.lciNewInsuranceCheckNow.Name = "lciNewInsuranceCheckNow"
        Me.lciNewInsuranceCheckNow.Size = New System.Drawing.Size(445, 36)
        Me.lciNewInsuranceCheckNow.TextVisible = False
        '
        'lciNewInsPatientMiddle
        '
        Me.lciNewInsPatientMiddle.Control = Me.txtNewInsuranceMiddle
        Me.lciNewInsPatientMiddle.Location = New System.Drawing.Point(689, 24)
        Me.lciNewInsPatientMiddle.Name = "lciNewInsPatientMiddle"
        Me.lciNewInsPatientMiddle.Size = New System.Drawing.Size(199, 24)
        Me.lciNewInsPatientMiddle.Text = "Middle Initial"
        Me.lciNewInsPatientMiddle.TextSize = New System.Drawing.Size(141, 13)
        '
        'lcgExistingPatient
        '
        Me.lcgExistingPatient.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.lciExistingPatientLastName, Me.lciExistingPatientDOB, Me.lciExistingPatientSubscriberID, Me.lciExistingPatient, Me.lciExistingPatientPayerName, Me.lciExistingPatientPayerID, Me.lciExistingPatientClearFields, Me.lciExistingPatientCheckNow, Me.lciExistingPatientGender, Me.lciExistingPatientFirstName, Me.lciExistingPatientMiddle})
        Me.lcgExistingPatient.Location = New System.Drawing.Point(0, 0)
        Me.lcgExistingPatient.Name = "lcgExistingPatient"
        Me.lcgExistingPatient.Size = New System.Drawing.Size(888, 180)
        Me.lcgExistingPatient.Text = "Existing Patient"
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 170)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(888, 10)
        '
        'lciExistingPatientLastName
        '
        Me.lciExistingPatientLastName.Control = Me.txtExistingPatientLastName
        Me.lciExistingPatientLastName.Location = New System.Drawing.Point(0, 48)
        Me.lciExistingPatientLastName.Name = "lciExistingPatientLastName"
        Me.lciExistingPatientLastName.Size = New System.Drawing.Size(888, 24)
        Me.lciExistingPatientLastName.Text = "Last Name"
        Me.lciExistingPatientLastName.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciExistingPatientDOB
        '
        Me.lciExistingPatientDOB.Control = Me.dtpExistingPatientDOB
        Me.lciExistingPatientDOB.Location = New System.Drawing.Point(443, 72)
        Me.lciExistingPatientDOB.Name = "lciExistingPatientDOB"
        Me.lciExistingPatientDOB.Size = New System.Drawing.Size(445, 24)
        Me.lciExistingPatientDOB.Text = "Date of Birth"
        Me.lciExistingPatientDOB.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciExistingPatientSubscriberID
        '
        Me.lciExistingPatientSubscriberID.Control = Me.txtExistingPatientSubscriberID
        Me.lciExistingPatientSubscriberID.Location = New System.Drawing.Point(0, 96)
        Me.lciExistingPatientSubscriberID.Name = "lciExistingPatientSubscriberID"
        Me.lciExistingPatientSubscriberID.Size = New System.Drawing.Size(888, 24)
        Me.lciExistingPatientSubscriberID.Text = "Subscriber ID"
        Me.lciExistingPatientSubscriberID.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciExistingPatient
        '
        Me.lciExistingPatient.Control = Me.sluExistingPatientQCode
        Me.lciExistingPatient.Location = New System.Drawing.Point(0, 0)
        Me.lciExistingPatient.Name = "lciExistingPatient"
        Me.lciExistingPatient.Size = New System.Drawing.Size(888, 24)
        Me.lciExistingPatient.Text = "Patient"
        Me.lciExistingPatient.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciExistingPatientPayerName
        '
        Me.lciExistingPatientPayerName.Control = Me.txtExistingPatientPayerName
        Me.lciExistingPatientPayerName.Location = New System.Drawing.Point(0, 120)
        Me.lciExistingPatientPayerName.Name = "lciExistingPatientPayerName"
        Me.lciExistingPatientPayerName.Size = New System.Drawing.Size(443, 24)
        Me.lciExistingPatientPayerName.Text = "Payer Name"
        Me.lciExistingPatientPayerName.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciExistingPatientPayerID
        '
        Me.lciExistingPatientPayerID.Control = Me.txtExistingPatientPayerID
        Me.lciExistingPatientPayerID.Location = New System.Drawing.Point(443, 120)
        Me.lciExistingPatientPayerID.Name = "lciExistingPatientPayerID"
        Me.lciExistingPatientPayerID.Size = New System.Drawing.Size(445, 24)
        Me.lciExistingPatientPayerID.Text = "Payer ID"
        Me.lciExistingPatientPayerID.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciExistingPatientClearFields
        '
        Me.lciExistingPatientClearFields.Control = Me.cmdExistingPatientClearFields
        Me.lciExistingPatientClearFields.Location = New System.Drawing.Point(0, 144)
        Me.lciExistingPatientClearFields.Name = "lciExistingPatientClearFields"
        Me.lciExistingPatientClearFields.Size = New System.Drawing.Size(443, 26)
        Me.lciExistingPatientClearFields.TextVisible = False
        '
        'lciExistingPatientCheckNow
        '
        Me.lciExistingPatientCheckNow.Control = Me.cmdExistingPatientCheckNow
        Me.lciExistingPatientCheckNow.Location = New System.Drawing.Point(443, 144)
        Me.lciExistingPatientCheckNow.Name = "lciExistingPatientCheckNow"
        Me.lciExistingPatientCheckNow.Size = New System.Drawing.Size(445, 26)
        Me.lciExistingPatientCheckNow.TextVisible = False
        '
        'lciExistingPatientGender
        '
        Me.lciExistingPatientGender.Control = Me.cboExistingPatientGender
        Me.lciExistingPatientGender.Location = New System.Drawing.Point(0, 72)
        Me.lciExistingPatientGender.Name = "lciExistingPatientGender"
        Me.lciExistingPatientGender.Size = New System.Drawing.Size(443, 24)
        Me.lciExistingPatientGender.Text = "Gender"
        Me.lciExistingPatientGender.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciExistingPatientFirstName
        '
        Me.lciExistingPatientFirstName.Control = Me.txtExistingPatientFirstName
        Me.lciExistingPatientFirstName.Location = New System.Drawing.Point(0, 24)
        Me.lciExistingPatientFirstName.Name = "lciExistingPatientFirstName"
        Me.lciExistingPatientFirstName.Size = New System.Drawing.Size(689, 24)
        Me.lciExistingPatientFirstName.Text = "First Name"
        Me.lciExistingPatientFirstName.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciExistingPatientMiddle
        '
        Me.lciExistingPatientMiddle.Control = Me.txtExistingPatientMiddle
        Me.lciExistingPatientMiddle.Location = New System.Drawing.Point(689, 24)
        Me.lciExistingPatientMiddle.Name = "lciExistingPatientMiddle"
        Me.lciExistingPatientMiddle.Size = New System.Drawing.Size(199, 24)
        Me.lciExistingPatientMiddle.Text = "Middle Initial"
        Me.lciExistingPatientMiddle.TextSize = New System.Drawing.Size(141, 13)
        '
        'lcgProviderDetails
        '
        Me.lcgProviderDetails.DefaultLayoutType = DevExpress.XtraLayout.Utils.LayoutType.Horizontal
        Me.lcgProviderDetails.ExpandButtonMode = DevExpress.Utils.Controls.ExpandButtonMode.Inverted
        Me.lcgProviderDetails.Expanded = False
        Me.lcgProviderDetails.ExpandOnDoubleClick = True
        Me.lcgProviderDetails.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lciProviderLast, Me.lciProviderNPI, Me.lciProviderTaxID, Me.lciroviderFirstName, Me.lciProviderMiddle})
        Me.lcgProviderDetails.Location = New System.Drawing.Point(0, 0)
        Me.lcgProviderDetails.Name = "lcgProviderDetails"
        Me.lcgProviderDetails.Size = New System.Drawing.Size(936, 29)
        Me.lcgProviderDetails.Text = "Provider Details"
        Me.lcgProviderDetails.TextLocation = DevExpress.Utils.Locations.[Default]
        '
        'lciProviderLast
        '
        Me.lciProviderLast.Control = Me.txtProviderLast
        Me.lciProviderLast.Location = New System.Drawing.Point(0, 0)
        Me.lciProviderLast.Name = "lciProviderLast"
        Me.lciProviderLast.Size = New System.Drawing.Size(304, 24)
        Me.lciProviderLast.Text = "Provider Last"
        Me.lciProviderLast.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciProviderNPI
        '
        Me.lciProviderNPI.Control = Me.txtProviderNPI
        Me.lciProviderNPI.Location = New System.Drawing.Point(0, 24)
        Me.lciProviderNPI.Name = "lciProviderNPI"
        Me.lciProviderNPI.Size = New System.Drawing.Size(452, 24)
        Me.lciProviderNPI.Text = "Provider NPI"
        Me.lciProviderNPI.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciProviderTaxID
        '
        Me.lciProviderTaxID.Control = Me.txtProviderTaxID
        Me.lciProviderTaxID.Location = New System.Drawing.Point(452, 24)
        Me.lciProviderTaxID.Name = "lciProviderTaxID"
        Me.lciProviderTaxID.Size = New System.Drawing.Size(460, 24)
        Me.lciProviderTaxID.Text = "Provider Tax ID"
        Me.lciProviderTaxID.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciroviderFirstName
        '
        Me.lciroviderFirstName.Control = Me.txtProviderFirst
        Me.lciroviderFirstName.Location = New System.Drawing.Point(304, 0)
        Me.lciroviderFirstName.Name = "lciroviderFirstName"
        Me.lciroviderFirstName.Size = New System.Drawing.Size(304, 24)
        Me.lciroviderFirstName.Text = "Provider First"
        Me.lciroviderFirstName.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciProviderMiddle
        '
        Me.lciProviderMiddle.Control = Me.txtProviderMiddle
        Me.lciProviderMiddle.Location = New System.Drawing.Point(608, 0)
        Me.lciProviderMiddle.Name = "lciProviderMiddle"
        Me.lciProviderMiddle.Size = New System.Drawing.Size(304, 24)
        Me.lciProviderMiddle.Text = "Provider Middle"
        Me.lciProviderMiddle.TextSize = New System.Drawing.Size(141, 13)
        '
        'lciProvider
        '
        Me.lciProvider.Control = Me.cboProvider
        Me.lciProvider.Location = New System.Drawing.Point(0, 29)
        Me.lciProvider.Name = "lciProvider"
        Me.lciProvider.Size = New System.Drawing.Size(936, 24)
        Me.lciProvider.Text = "Practice \ Provider"
        Me.lciProvider.TextSize = New System.Drawing.Size(141, 13)
        '
        'cdl271
        '
        Me.cdl271.Filter = "*.271|*.271|*.*|*.*"
        Me.cdl271.Title = "Select a 271 file"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmEligibility
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(956, 906)
        Me.Controls.Add(Me.LayoutControlEligibility)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmEligibility"
        Me.Text = "Patient Eligibility"
        CType(Me.LayoutControlEligibility, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControlEligibility.ResumeLayout(False)
        CType(Me.lupInsurance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sluExistingPatientQCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt270.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpNewPatientDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpNewPatientDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewPatientLast.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewPatientFirst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNewPatientGender.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewPatientSubscriberID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewPatientInsName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewPatientInsPayerID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProviderLast.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProviderFirst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProviderMiddle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProviderNPI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProviderTaxID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt271.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewInsuranceName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewInsurancePayerID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewInsuranceFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpNewInsuranceDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpNewInsuranceDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNewInsuranceGender.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewInsuranceLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewInsuranceSubscriberID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExistingPatientPayerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExistingPatientPayerID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExistingPatientLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExistingPatientFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboExistingPatientGender.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExistingPatientDOB.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpExistingPatientDOB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExistingPatientSubscriberID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewPatientMiddle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewInsuranceMiddle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExistingPatientMiddle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgRoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCloseResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciCreatePatientFromResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabbedControlGroupResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgHTMLReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRTFResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcg270, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lci270, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRefresh270, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lci271, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgReturnedHTML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciReturnedHTML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgByCoverage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciRTBByCoverage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tcgPatientEligibility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgNewPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPatientFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPatientLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciGender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciSubscriberID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewPatientClearFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewPatientCheckNow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsuranceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciInsurancePayerID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciPatientMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNPInsuranceCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgNewPatientNewInsurance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewInsuranceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewInsPatientFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewInsPatientDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewInsPatientGender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewInsPatientLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewInsurancePayerID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewInsPatientID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewInsuranceClearFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewInsuranceCheckNow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciNewInsPatientMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgExistingPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatientLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatientDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatientSubscriberID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatientPayerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatientPayerID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatientClearFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatientCheckNow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatientGender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatientFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciExistingPatientMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lcgProviderDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProviderLast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProviderNPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProviderTaxID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciroviderFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProviderMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lciProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
