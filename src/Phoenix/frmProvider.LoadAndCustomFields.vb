' Sets up the provider editing form and its database-defined extra fields. On load it reads lookup
' lists over cnLocal, binds them to the lookup editors, and fills tblProvider through daProvider,
' whose update, delete and insert commands come from a command builder. LoadCustomFields reads
' CUSTOM_FIELDS into the shared tblCustomFields and adds one editor per row to
' LayoutControlProvider. FillCustomFields and SaveCustomFields later find those editors by name
' and copy values between them and row iCurrentRow of tblProvider, so they depend on
' LoadCustomFields having run first. Load ends in one of three modes: quick add, one passed-in
' provider, or browsing from the first row.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraLayout
Imports DevExpress.XtraReports
Imports DevExpress.XtraWizard

Partial Public Class frmProvider
    Inherits System.Windows.Forms.Form

#Region "Custom Fields"
    ''' <summary>
    ''' Restores the provider layout from XML text by writing it to a fixed file under the common
    ''' application data folder, restoring from that file, then deleting it. A string of one
    ''' character or less leaves the layout unchanged.
    ''' </summary>
    Private Sub LoadThisXMLLayout(sXML As String)
        Dim sPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        Dim sSELRABEX As String = EndingSlash(sPath) & "SELRABEX\Phoenix"
        Dim filename As String = sSELRABEX & "\Layout.xml"
        If sXML.Length > 1 Then
            If System.IO.Directory.Exists(sSELRABEX) = False Then
                System.IO.Directory.CreateDirectory(sSELRABEX)
            End If
            ' Any leftover file is deleted before writing, and the new file is deleted after the
            ' restore, so the file only exists while RestoreLayoutFromXml reads it.
            If System.IO.File.Exists(filename) Then System.IO.File.Delete(filename)
            If sXML <> "" Then
                System.IO.File.WriteAllText(filename, sXML)
                LayoutControlProvider.RestoreLayoutFromXml(filename)
                System.IO.File.Delete(filename)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each CUSTOM_FIELDS row for the provider form becomes one layout item captioned with CAPTION.
    ''' CONTROL_TYPE "txt" gives a TextEdit and "cbo" gives a ComboBoxEdit, matched without regard
    ''' to case. Any other type still adds a captioned item, but with no editor in it.
    ''' </summary>
    Private Sub LoadCustomFields()
        tblCustomFields = New DataTable
        Using cmdCustomFields As New SqlCommand("SELECT * FROM CUSTOM_FIELDS WHERE FORM='PROVIDER'", cnLocal)
            Try
                Using drCustomFields As SqlDataReader = cmdCustomFields.ExecuteReader
                    tblCustomFields.Load(drCustomFields)
                End Using
            Catch ex As Exception
                ' When the query fails, the message is shown and no items are added. The new table
                ' set just above may then be empty, in which case the fill and save loops do
                ' nothing.
                MsgBox(ex.Message)
                Return
            End Try
        End Using
        If tblCustomFields.Rows.Count > 0 Then
            For Each drCF As DataRow In tblCustomFields.Rows
                Dim lci As LayoutControlItem = New LayoutControlItem
                ' The item placed in the layout is the one AddItem returns, so it is the one that
                ' gets the name, caption and editor.
                lci = LayoutControlProvider.AddItem
                lci.Name = drCF("LAYOUT_CONTROL_NAME").ToString
                lci.Text = drCF("CAPTION").ToString
                Select Case drCF("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txt As TextEdit = New TextEdit
                        ' CONTROL_NAME is the key that FillCustomFields and SaveCustomFields pass
                        ' to GetControlByName to find this editor again. LAYOUT_CONTROL_NAME only
                        ' names the layout item.
                        txt.Name = drCF("CONTROL_NAME").ToString
                        AddHandler txt.TextChanged, AddressOf CustomFieldChanged
                        ' The length limit is applied only when MAXLENGTH is numeric. A DBNull or
                        ' text value leaves the editor's default limit in place.
                        If IsNumeric(drCF("MAXLENGTH")) Then
                            txt.Properties.MaxLength = CInt(drCF("MAXLENGTH"))
                        End If
                        lci.Control = txt
                    Case "cbo"
                        Dim cbo As ComboBoxEdit = New ComboBoxEdit
                        cbo.Name = drCF("CONTROL_NAME").ToString
                        ' Hiding the text editor makes the combo pick-only, so its text is either
                        ' empty or one of the listed items.
                        cbo.Properties.TextEditStyle = TextEditStyles.HideTextEditor
                        AddHandler cbo.SelectedIndexChanged, AddressOf CustomFieldChanged
                        Dim strItems As String
                        Dim sItems() As String
                        ' ITEMS holds one entry per line. LF characters are removed and the text
                        ' is split on CR, so "A" CR LF "B" gives {"A","B"}. A trailing line break
                        ' yields an empty last item, and LF-only text such as "A" LF "B" becomes
                        ' the single item "AB".
                        If drCF("ITEMS").ToString <> "" Then
                            strItems = drCF("ITEMS").ToString
                            strItems = strItems.Replace(vbLf, "")
                            sItems = strItems.Split(vbCr)
                            cbo.Properties.Items.AddRange(sItems)
                        End If
                        lci.Control = cbo
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Takes no parameters, which lets the same routine handle both TextChanged and
    ''' SelectedIndexChanged. Save is enabled only when blnCanSave allows it.
    ''' </summary>
    Private Sub CustomFieldChanged()
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Copies column FIELD of row iCurrentRow into each custom editor, so iCurrentRow must already
    ''' index a valid row. Fields whose editor is not found, or whose column is absent from
    ''' tblProvider, are skipped.
    ''' </summary>
    Private Sub FillCustomFields()
        If tblCustomFields.Rows.Count > 0 Then
            For Each drCF As DataRow In tblCustomFields.Rows
                Select Case drCF("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txt As TextEdit = LayoutControlProvider.GetControlByName(drCF("CONTROL_NAME").ToString)
                        If txt IsNot Nothing Then
                            If tblProvider.Columns.Contains(drCF("FIELD").ToString) Then
                                txt.Text = tblProvider.Rows(iCurrentRow).Item(drCF("FIELD").ToString).ToString
                            End If
                        End If
                    Case "cbo"
                        Dim cbo As ComboBoxEdit = LayoutControlProvider.GetControlByName(drCF("CONTROL_NAME").ToString)
                        If cbo IsNot Nothing Then
                            If tblProvider.Columns.Contains(drCF("FIELD").ToString) Then
                                ' A DATATYPE beginning with "nvar" means the column stores the
                                ' item text. Any other type stores the item's position in the
                                ' list.
                                If drCF("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    cbo.Text = tblProvider.Rows(iCurrentRow).Item(drCF("FIELD").ToString).ToString
                                Else
                                    ' Example: a stored 2 with items {"A","B","C"} selects "C". A
                                    ' stored 3 is past the end, and DBNull is not numeric, so both
                                    ' leave the current selection as it was.
                                    If IsNumeric(tblProvider.Rows(iCurrentRow).Item(drCF("FIELD"))) Then
                                        If cbo.Properties.Items.Count > tblProvider.Rows(iCurrentRow).Item(drCF("FIELD")) Then
                                            cbo.SelectedIndex = tblProvider.Rows(iCurrentRow).Item(drCF("FIELD"))
                                        End If
                                    End If
                                End If
                            End If
                        End If
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Does the reverse of FillCustomFields, using the same name and column checks and the same
    ''' text-or-index rule. Values go through UpdateField, and then daProvider.Update sends every
    ''' pending change in tblProvider. This happens only when at least one custom field is defined.
    ''' </summary>
    Private Sub SaveCustomFields()
        If tblCustomFields.Rows.Count > 0 Then
            For Each drCF As DataRow In tblCustomFields.Rows
                Select Case drCF("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txt As TextEdit = LayoutControlProvider.GetControlByName(drCF("CONTROL_NAME").ToString)
                        If txt IsNot Nothing Then
                            If tblProvider.Columns.Contains(drCF("FIELD").ToString) Then
                                UpdateField(drCF("FIELD").ToString, txt.Text)
                            End If
                        End If
                    Case "cbo"
                        Dim cbo As ComboBoxEdit = LayoutControlProvider.GetControlByName(drCF("CONTROL_NAME").ToString)
                        If cbo IsNot Nothing Then
                            If tblProvider.Columns.Contains(drCF("FIELD").ToString) Then
                                If drCF("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    UpdateField(drCF("FIELD").ToString, cbo.Text)
                                Else
                                    ' When nothing is selected, SelectedIndex is -1, so the string
                                    ' "-1" is what gets passed.
                                    UpdateField(drCF("FIELD").ToString, CStr(cbo.SelectedIndex))
                                End If
                            End If
                        End If
                End Select
            Next
            daProvider.Update(tblProvider)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The steps run in a fixed order. Lookup lists come first, then the provider table and its
    ''' commands, then the length limits and custom fields, which both need tblProvider's schema.
    ''' Only after that is the record browser bound and a start mode chosen.
    ''' </summary>
    Private Sub frmProvider_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        txtZip.MaskBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' Zip suggestions come from acsZip, with the best match appended as the user types.
        txtZip.MaskBox.AutoCompleteCustomSource = acsZip
        txtZip.MaskBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        tblQualifiers = New DataTable
        ' Each lookup query below shows its error and carries on when it fails, leaving its editor
        ' bound to an empty list. Here DESCRIPTION is rebuilt as description followed by the code
        ' in parentheses, so a row with code X and description Y displays as "Y(X)".
        Using cmdProviderQualifiers = New SqlCommand("SELECT QCODE, DESCRIPTION + '(' + QCODE + ')' AS DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 3 ORDER BY QCODE", cnLocal)
            Try
                Using drQualifiers = cmdProviderQualifiers.ExecuteReader
                    tblQualifiers.Load(drQualifiers)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' All four qualifier editors share this one table. Each keeps its own selection, and each
        ' stores the QCODE of the chosen row.
        lupExQ1.Properties.DataSource = tblQualifiers
        lupExQ2.Properties.DataSource = tblQualifiers
        lupQualifier1.Properties.DataSource = tblQualifiers
        lupQualifier2.Properties.DataSource = tblQualifiers
        lupExQ1.Properties.DisplayMember = "DESCRIPTION"
        lupExQ2.Properties.DisplayMember = "DESCRIPTION"
        lupQualifier1.Properties.DisplayMember = "DESCRIPTION"
        lupQualifier2.Properties.DisplayMember = "DESCRIPTION"
        lupExQ1.Properties.ValueMember = "QCODE"
        lupExQ2.Properties.ValueMember = "QCODE"
        lupQualifier1.Properties.ValueMember = "QCODE"
        lupQualifier2.Properties.ValueMember = "QCODE"

        tblIns = New DataTable
        Using cmdIns As New SqlCommand("SELECT QCODE, NAME, UID FROM INSURANCE ORDER BY QCODE", cnLocal)
            Try
                Using drIns As SqlDataReader = cmdIns.ExecuteReader
                    tblIns.Load(drIns)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        sluExInsurance.Properties.DataSource = tblIns
        sluExInsurance.Properties.DisplayMember = "NAME"
        sluExInsurance.Properties.ValueMember = "UID"

        tblInsCat = New DataTable
        ' Insurance categories are picklist 6, with the UID as the stored value and the
        ' description as the shown text.
        Using cmdInsCat As New SqlCommand("SELECT QCODE, DESCRIPTION, UID FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 6 ORDER BY QCODE", cnLocal)
            Try
                Using drInsCat As SqlDataReader = cmdInsCat.ExecuteReader
                    tblInsCat.Load(drInsCat)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        sluExInsuranceCategory.Properties.DataSource = tblInsCat
        sluExInsuranceCategory.Properties.DisplayMember = "DESCRIPTION"
        sluExInsuranceCategory.Properties.ValueMember = "UID"


        ' Supervising Provider dropdown
        tblSupervisingProvider = New DataTable
        ' Supervising providers are ADDRESS rows of type R, shown by full name and stored by UID.
        Using cmdSuperProv As New SqlCommand("SELECT [QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[NPI],[UID],[ADDRESS_TYPE] FROM [ADDRESS] WHERE [ADDRESS_TYPE] = 'R' ORDER BY QCODE", cnLocal)
            Try
                Using drSuperProv As SqlDataReader = cmdSuperProv.ExecuteReader
                    tblSupervisingProvider.Load(drSuperProv)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        sluSupervisingProvider.Properties.DataSource = tblSupervisingProvider
        sluSupervisingProvider.Properties.DisplayMember = "FULL_NAME"
        sluSupervisingProvider.Properties.ValueMember = "UID"

        ' Locations
        tblLocation = New DataTable
        ' Under SQL comparison rules, INACTIVE <> 1 also drops rows where INACTIVE is NULL, so
        ' those locations are not offered.
        Using cmdLoc As New SqlCommand("SELECT [QCODE],[FULL_NAME],[ADDRESS1],[ADDRESS2],[CITY],[STATE],[ZIP],[PHONE],[EXT],[FAX],[MOBILE],[NPI], [UID] FROM [ADDRESS] WHERE [ADDRESS_TYPE] = 'L' AND ([INACTIVE] <> 1) ORDER BY QCODE", cnLocal)
            Try
                Using drLoc As SqlDataReader = cmdLoc.ExecuteReader
                    tblLocation.Load(drLoc)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        sluLocation.Properties.DataSource = tblLocation
        sluLocation.Properties.DisplayMember = "QCODE"
        sluLocation.Properties.ValueMember = "UID"
        sluLocation.Properties.BestFitMode = BestFitMode.BestFitResizePopup


        tblFacility = New DataTable
        Using cmdFac As New SqlCommand("SELECT [QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[NPI],[UID] FROM [ADDRESS] WHERE ADDRESS_TYPE='F' ORDER BY QCODE", cnLocal)
            Try
                Using drFac As SqlDataReader = cmdFac.ExecuteReader
                    tblFacility.Load(drFac)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        With sluFacility
            .Properties.DataSource = tblFacility
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            ' PopulateColumns builds the popup grid's columns from tblFacility, giving one column
            ' per selected field.
            .Properties.View.PopulateColumns()
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With

        tblProvider = New DataTable
        daProvider = New SqlDataAdapter("SELECT * FROM Provider ORDER BY QCODE", cnLocal)
        tblProvider.BeginLoadData()
        ' AddWithKey brings in the key and column lengths during Fill. The command builder needs
        ' the key to generate update and delete commands, and SetMaxLengths reads the lengths.
        daProvider.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daProvider.Fill(tblProvider)
        tblProvider.EndLoadData()
        cmbProvider = New SqlCommandBuilder(daProvider)
        daProvider.UpdateCommand = cmbProvider.GetUpdateCommand
        daProvider.DeleteCommand = cmbProvider.GetDeleteCommand
        daProvider.InsertCommand = InsertReadingBack(cmbProvider, "PROVIDER")
        ' The key is set to the table's first column, whatever that column's name is.
        tblProvider.PrimaryKey = New DataColumn() {tblProvider.Columns(0)}

        SetMaxLengths()
        LoadCustomFields()

        ' The record browser is bound to tblProvider itself, displaying QCODE and storing UID.
        ' Every column named below must exist in tblProvider, or hiding it fails.
        With lupQCODE.Properties
            .DataSource = tblProvider
            .DisplayMember = "QCODE"
            .ValueMember = "UID"
            .PopulateColumns()
            .Columns("UID").Visible = False
            .Columns("FAX").Visible = False
            .Columns("HOME_EMAIL").Visible = False
            .Columns("WORK_EMAIL").Visible = False
            .Columns("SUPERVISING_PROVIDER").Visible = False
            .Columns("FACILITY").Visible = False
            .Columns("LOCATION").Visible = False
            .Columns("ENTITY_TYPE").Visible = False
            .Columns("USE_TAX_ID").Visible = False

            .Columns("SSN").Visible = False
            .Columns("NPI").Visible = False
            .Columns("TAXID").Visible = False
            .Columns("TAXONOMY").Visible = False
            .Columns("QUALIFIER1").Visible = False
            .Columns("ID1").Visible = False
            .Columns("QUALIFIER2").Visible = False
            .Columns("ID2").Visible = False

            .Columns("SIGNATURE_ON_FILE").Visible = False
            .Columns("INACTIVE").Visible = False

            .PopupWidth = 400

        End With

        ' In quick add, the form starts cleared, the browser's buttons 0 to 4 are disabled and
        ' searching happens only in its popup, so the user enters just the new provider.
        If IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) = True OrElse IsGridQuickAdd() = True Then
            ClearFields()
            lupQCODE.Properties.Buttons(0).Enabled = False
            lupQCODE.Properties.Buttons(1).Enabled = False
            lupQCODE.Properties.Buttons(2).Enabled = False
            lupQCODE.Properties.Buttons(3).Enabled = False
            lupQCODE.Properties.Buttons(4).Enabled = False
            lupQCODE.Properties.SearchMode = SearchMode.OnlyInPopup
            cmdAdd.Enabled = False
            cmdDelete.Enabled = False
            Dim strTitle As String = "Quick Add Provider"
            If frmPassedIn IsNot Nothing Then
                ' The caller's caption supplies a suffix, but only when at least two characters
                ' follow the last marker. "Patient (SMITH)" gives "Quick Add Provider for (SMITH)"
                ' by copying from the first "(". "Claims - 1234" gives "… for 1234", because
                ' copying starts two characters past the first "-".
                If frmPassedIn.Text.Contains("(") And frmPassedIn.Text.LastIndexOf("(") < frmPassedIn.Text.Length - 2 Then
                    strTitle = $"{strTitle} for {frmPassedIn.Text.Substring(frmPassedIn.Text.IndexOf("("))}"
                ElseIf frmPassedIn.Text.Contains("-") And frmPassedIn.Text.LastIndexOf("-") < frmPassedIn.Text.Length - 2 Then
                    strTitle = $"{strTitle} for {frmPassedIn.Text.Substring(frmPassedIn.Text.IndexOf("-") + 2)}"
                End If
            End If
            Me.Text = strTitle
            ' BeginInvoke runs the focus call after Load returns and the form has been shown, when
            ' setting focus can take effect.
            BeginInvoke(Sub()
                            lupQCODE.Focus()
                        End Sub)
        ElseIf iPassedInUID > -1 Then
            cmdAdd.Enabled = False
            cmdDelete.Enabled = False

            If tblProvider.Rows.Count > 0 Then
                iCurrentRow = 0
                Dim drows() As DataRow = tblProvider.Select($"UID={iPassedInUID}")
                If drows.Count > 0 Then
                    iCurrentRow = tblProvider.Rows.IndexOf(drows(0))
                End If
                FillFields()
                lupQCODE.Properties.Buttons(0).Enabled = False
                lupQCODE.Properties.Buttons(1).Enabled = False
                lupQCODE.Properties.Buttons(2).Enabled = False
                lupQCODE.Properties.Buttons(3).Enabled = False
                lupQCODE.Properties.Buttons(4).Enabled = False
                lupQCODE.Properties.SearchMode = SearchMode.OnlyInPopup
                lupQCODE.Enabled = False
            End If
        Else
            ' In normal browsing, the form opens on the first provider row.
            If tblProvider.Rows.Count > 0 Then
                iCurrentRow = 0
                FillFields()
            Else
                ' No provider to show: the form starts cleared for a new one, as Add leaves it.
                ClearFields()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Editor limits follow the column lengths that AddWithKey read from the database.
    ''' </summary>
    Private Sub SetMaxLengths()
        txtFullName.Properties.MaxLength = tblProvider.Columns("FULL_NAME").MaxLength
        lupQCODE.Properties.MaxLength = tblProvider.Columns("QCODE").MaxLength
        txtFirstName.Properties.MaxLength = tblProvider.Columns("FIRST_NAME").MaxLength
        txtLastName.Properties.MaxLength = tblProvider.Columns("LAST_NAME").MaxLength
        txtMiddleName.Properties.MaxLength = tblProvider.Columns("MIDDLE").MaxLength
        txtAddress1.Properties.MaxLength = tblProvider.Columns("ADDRESS1").MaxLength
        txtAddress2.Properties.MaxLength = tblProvider.Columns("ADDRESS2").MaxLength
        txtCity.Properties.MaxLength = tblProvider.Columns("CITY").MaxLength
    End Sub

    ''' <summary>
    ''' Resets the standard provider editors to their empty state and disables Save. Passing False
    ''' keeps the current QCODE selection. Custom field editors are not touched here. UID-valued
    ''' lookups are cleared with -1, while qualifier lookups, which store QCODE, are cleared with an
    ''' empty string.
    ''' </summary>
    Private Sub ClearFields(Optional ByVal blnIncludingQCode As Boolean = True)
        If blnIncludingQCode = True Then lupQCODE.EditValue = -1
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtCity.Text = ""
        txtExtension.Text = ""
        txtFax.Text = ""
        txtFirstName.Text = ""
        txtFullName.Text = ""
        txtHomeEmail.Text = ""
        txtID1.Text = ""
        txtID2.Text = ""
        txtLastName.Text = ""
        txtMiddleName.Text = ""
        txtMobile.Text = ""
        txtNPI.Text = ""
        txtPhone.Text = ""
        lupQualifier1.EditValue = ""
        lupQualifier2.EditValue = ""
        txtState.Text = ""
        txtTaxonomy.Text = ""
        txtWorkEmail.Text = ""
        txtZip.Text = ""
        cboGroupStatus.SelectedIndex = 0
        cboUseTaxID.SelectedIndex = 0

        sluSupervisingProvider.EditValue = -1
        sluFacility.EditValue = -1
        sluLocation.EditValue = -1

        txtSSN.Text = ""
        txtTaxID.Text = ""
        iProviderUID = -1
        ckSignatureOnFile.Checked = False
        chkInactive.Checked = False
        cmdSave.Enabled = False
    End Sub

End Class
