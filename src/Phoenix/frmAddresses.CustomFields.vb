' Builds an address editor form that adds user-defined fields at run time and can restore a saved
' per-user layout. On load, qualifier, insurance and category lists are bound to their lookups,
' and the ADDRESS rows of one type are filled into tblAddress through an adapter whose commands
' come from a command builder. Then the custom field editors are created, and the form opens in
' quick-add, single-address or browse mode. The rows in tblCustomFields drive three passes:
' LoadCustomFields creates editors, FillCustomFields copies row iCurrentRow of tblAddress into
' them, and SaveCustomFields writes them back and sends the table through daAddress.
Imports System.IO

Partial Public Class frmAddresses
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    ''' <summary>
    ''' A value above -1 opens the form on the address with that UID; it is also passed to
    ''' IsQuickAddMode.
    ''' </summary>
    Private iPassedInUID As Integer = -1
    Private blnLoading As Boolean = False
    Private iAddressUID As Integer = -1
    Private sAuditDetails As String = ""
    ''' <summary>
    ''' Set by LoadCustomLayout from the last matching layout row.
    ''' </summary>
    Private iCurrentLayoutUID As Integer = -1
    ''' <summary>
    ''' Decides whether editing a custom field turns the Save button on.
    ''' </summary>
    Private blnCanSave As Boolean = True
    Private blnUpdateZip As Boolean = False
#End Region

    ''' <summary>
    ''' Looks for an ADDRESS layout whose USERS_ASSIGNED holds the current user between pipes, so
    ''' "|ann|" matches but "|anne|" does not. If several rows match, the last one read supplies
    ''' both the UID and the XML. On a query error a message is shown, sXML stays empty and the
    ''' designer layout is kept.
    ''' </summary>
    Private Sub LoadCustomLayout()
        Dim sXML As String = ""

        Using cmd As New SqlClient.SqlCommand("SELECT UID, XML FROM [FORM_LAYOUTS] WHERE [Layout_Form]='ADDRESS' and USERS_ASSIGNED LIKE '%|' + @CurrentUser + '|%'", cnLocal)
            cmd.Parameters.AddWithValue("@CurrentUser", frmMain2.lblCurrentUser.Text)
            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    While rdr.Read
                        iCurrentLayoutUID = rdr(0)
                        sXML = rdr(1).ToString
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        If sXML <> "" Then
            LoadThisXMLLayout(sXML)
        End If
    End Sub

    ''' <summary>
    ''' RestoreLayoutFromXml is given a file path here, so the XML is first written to Layout.xml
    ''' under the common application data folder and the file is deleted after the restore. Strings
    ''' shorter than two characters are ignored.
    ''' </summary>
    Private Sub LoadThisXMLLayout(ByVal sXML As String)
        Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        Dim sFolder As String = EndingSlash(sPath) & "SELRABEX\Phoenix"
        Dim sFile As String = sFolder & "\Layout.xml"
        If sXML.Length > 1 Then
            If Not Directory.Exists(sFolder) Then Directory.CreateDirectory(sFolder)
            If File.Exists(sFile) Then File.Delete(sFile)
            If sXML <> "" Then
                File.WriteAllText(sFile, sXML)
                LayoutControlAddresses.RestoreLayoutFromXml(sFile)
                File.Delete(sFile)
            End If
        End If
    End Sub

    Private Sub LoadCustomFields()
        ' A new empty table is made before the query, so if the query fails FillCustomFields and
        ' SaveCustomFields loop over no rows.
        tblCustomFields = New DataTable

        ' Each definition row supplies LAYOUT_CONTROL_NAME, CAPTION, CONTROL_TYPE, CONTROL_NAME,
        ' MAXLENGTH and ITEMS. Only "txt" and "cbo" get an editor; any other type leaves a
        ' captioned item with no control.
        Using cmd As New SqlClient.SqlCommand("SELECT * FROM CUSTOM_FIELDS WHERE FORM='ADDRESS'", cnLocal)
            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    tblCustomFields.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        If tblCustomFields.Rows.Count > 0 Then
            For Each row As DataRow In tblCustomFields.Rows
                Dim lciCustom As New DevExpress.XtraLayout.LayoutControlItem
                ' The item returned by AddItem is the one placed in the layout and configured
                ' below.
                lciCustom = LayoutControlAddresses.AddItem
                lciCustom.Name = row("LAYOUT_CONTROL_NAME").ToString
                lciCustom.Text = row("CAPTION").ToString
                Select Case row("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txtCustom As New DevExpress.XtraEditors.TextEdit
                        ' CONTROL_NAME is the key FillCustomFields and SaveCustomFields use later
                        ' to find this editor with GetControlByName.
                        txtCustom.Name = row("CONTROL_NAME").ToString
                        ' Setting Text from code also raises TextChanged, so filling the field
                        ' runs CustomFieldChanged too.
                        AddHandler txtCustom.TextChanged, Sub(x, y) CustomFieldChanged()
                        ' A null or non-numeric MAXLENGTH leaves the editor's default length
                        ' limit.
                        If IsNumeric(row("MAXLENGTH")) Then txtCustom.Properties.MaxLength = CInt(row("MAXLENGTH"))
                        lciCustom.Control = txtCustom
                    Case "cbo"
                        Dim cboCustom As New DevExpress.XtraEditors.ComboBoxEdit
                        cboCustom.Name = row("CONTROL_NAME").ToString
                        ' Hiding the text editor makes the combo pick-only, so its value is always
                        ' one of the listed items or empty.
                        cboCustom.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
                        AddHandler cboCustom.SelectedIndexChanged, Sub(x, y) CustomFieldChanged()
                        If row("ITEMS").ToString <> "" Then
                            Dim sItems As String
                            Dim sArray() As String
                            sItems = row("ITEMS").ToString
                            ' ITEMS holds one entry per line: "A" CR LF "B" becomes "A" CR "B"
                            ' once LF is removed, then splits into {"A","B"}. A trailing line
                            ' break adds an empty last item.
                            sItems = sItems.Replace(vbLf, "")
                            sArray = sItems.Split(Chr(13))
                            cboCustom.Properties.Items.AddRange(sArray)
                        End If
                        lciCustom.Control = cboCustom
                End Select
            Next
        End If
    End Sub

    Private Sub CustomFieldChanged()
        Me.cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' For each definition, finds the editor by CONTROL_NAME and copies column FIELD of row
    ''' iCurrentRow. A missing editor or column is skipped.
    ''' </summary>
    Private Sub FillCustomFields()
        'Address fields are avaiable in tblAddress anyone!
        If tblCustomFields.Rows.Count > 0 Then
            For Each row As DataRow In tblCustomFields.Rows
                Select Case row("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txt As DevExpress.XtraEditors.TextEdit = LayoutControlAddresses.GetControlByName(row("CONTROL_NAME").ToString)
                        If Not txt Is Nothing Then
                            If tblAddress.Columns.Contains(row("FIELD").ToString) Then
                                txt.Text = tblAddress.Rows.Item(iCurrentRow).Item(row("FIELD").ToString).ToString
                            End If
                        End If
                    Case "cbo"
                        Dim cbo As DevExpress.XtraEditors.ComboBoxEdit = LayoutControlAddresses.GetControlByName(row("CONTROL_NAME").ToString)
                        If Not cbo Is Nothing Then
                            If tblAddress.Columns.Contains(row("FIELD").ToString) Then
                                ' When DATATYPE starts with "nvar", the combo shows the stored
                                ' text. Otherwise the stored number is treated as an item index:
                                ' with three items, 2 selects the third item and 3 is skipped by
                                ' the count check.
                                If row("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    cbo.Text = tblAddress.Rows.Item(iCurrentRow).Item(row("FIELD").ToString).ToString
                                Else
                                    ' DBNull and other non-numeric values are not numeric, so the
                                    ' combo keeps its current selection.
                                    If IsNumeric(tblAddress.Rows.Item(iCurrentRow).Item(row("FIELD"))) Then
                                        If cbo.Properties.Items.Count > tblAddress.Rows.Item(iCurrentRow).Item(row("FIELD")) Then 'one more time for safety
                                            cbo.SelectedIndex = tblAddress.Rows.Item(iCurrentRow).Item(row("FIELD"))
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
    ''' Mirrors FillCustomFields, writing each editor back with UpdateAddressField. Update then
    ''' sends every pending change in tblAddress, not only the custom fields. Nothing is sent when
    ''' no custom fields are defined.
    ''' </summary>
    Private Sub SaveCustomFields()
        If tblCustomFields.Rows.Count > 0 Then
            For Each row As DataRow In tblCustomFields.Rows
                Select Case row("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txt As DevExpress.XtraEditors.TextEdit = LayoutControlAddresses.GetControlByName(row("CONTROL_NAME").ToString)
                        If Not txt Is Nothing Then
                            If tblAddress.Columns.Contains(row("FIELD").ToString) Then
                                UpdateAddressField(row("FIELD").ToString, txt.Text)
                            End If
                        End If
                    Case "cbo"
                        Dim cbo As DevExpress.XtraEditors.ComboBoxEdit = LayoutControlAddresses.GetControlByName(row("CONTROL_NAME").ToString)
                        If Not cbo Is Nothing Then
                            If tblAddress.Columns.Contains(row("FIELD").ToString) Then
                                If row("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    UpdateAddressField(row("FIELD").ToString, cbo.Text)
                                Else
                                    ' Non-text combos store the item index, and an empty selection
                                    ' stores -1.
                                    UpdateAddressField(row("FIELD").ToString, cbo.SelectedIndex)
                                End If
                            End If
                        End If
                End Select
            Next
            daAddress.Update(tblAddress)
        End If
    End Sub

    ''' <summary>
    ''' Only stores the arguments; all data loading waits for the Load event.
    ''' </summary>
    Public Sub New(sAddType As String, Optional iCallingUID As Integer = -1, Optional frmCalling As Form = Nothing, Optional ByRef ctrlCallingControl As phxLookupEdit = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.sAddressType = sAddType
        iPassedInUID = iCallingUID
        frmPassedIn = frmCalling
        ctrlCallingControlPassedIn = ctrlCallingControl

    End Sub

    Private Sub frmAddress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtZip.MaskBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtZip.MaskBox.AutoCompleteCustomSource = acsZip
        txtZip.MaskBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        tblQualifiers = New DataTable

        ' Each description is shown with its code appended, e.g. "Primary(PR)".
        Using cmd As New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION + '(' + QCODE + ')' AS DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 3 ORDER BY QCODE", cnLocal)

            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    tblQualifiers.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' One qualifier table feeds all four qualifier lookups, so they share the same rows.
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

        Using cmd As New SqlClient.SqlCommand("SELECT QCODE, NAME, UID FROM INSURANCE ORDER BY QCODE", cnLocal)

            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    tblIns.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        sluExInsurance.Properties.DataSource = tblIns
        sluExInsurance.Properties.DisplayMember = "NAME"
        sluExInsurance.Properties.ValueMember = "UID"


        tblInsCat = New DataTable

        Using cmd As New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION, UID FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 6 ORDER BY QCODE", cnLocal)

            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    tblInsCat.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        sluExInsuranceCategory.Properties.DataSource = tblInsCat
        sluExInsuranceCategory.Properties.DisplayMember = "DESCRIPTION"
        sluExInsuranceCategory.Properties.ValueMember = "UID"

        tblAddress = New DataTable

        ' Only addresses of the requested type are loaded; a Nothing type becomes an empty string.
        daAddress = New SqlClient.SqlDataAdapter("SELECT * FROM ADDRESS WHERE ADDRESS_TYPE=@AddressType ORDER BY QCODE", cnLocal)
        daAddress.SelectCommand.Parameters.AddWithValue("@AddressType", If(sAddressType, ""))
        ' BeginLoadData suspends notifications and constraint checks until EndLoadData, after the
        ' fill.
        tblAddress.BeginLoadData()

        daAddress.MissingSchemaAction = MissingSchemaAction.AddWithKey ': Will create ALL constrains with schema

        daAddress.Fill(tblAddress) ': If using datareader then no constarins can be created
        tblAddress.EndLoadData()

        ' Update and delete commands are derived from the adapter's SELECT, while the insert
        ' command comes from InsertReadingBack.
        cmbAddress = New SqlClient.SqlCommandBuilder(daAddress)
        daAddress.UpdateCommand = cmbAddress.GetUpdateCommand()
        daAddress.DeleteCommand = cmbAddress.GetDeleteCommand()
        daAddress.InsertCommand = InsertReadingBack(cmbAddress, "ADDRESS")
        ' The table's primary key is set to its second column, replacing the key the fill read
        ' from the schema.
        tblAddress.PrimaryKey = {tblAddress.Columns.Item(1)}
        ' Every loaded QCODE is offered as an autocomplete suggestion in txtQCode.
        txtQCode.AutoCompleteCustomSource.AddRange(tblAddress.Rows.OfType(Of DataRow).Select(Function(row) CStr(row("QCODE"))).ToArray)

        'Custom fields
        '-------------
        LoadCustomFields()

        ' Quick-add starts on cleared fields with navigation, lookup, add and delete turned off.
        ' The caption is based on the address type code.
        If IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) Then
            ClearFields()
            cmdFirst.Enabled = False
            cmdPrevious.Enabled = False
            cmdNext.Enabled = False
            cmdLast.Enabled = False
            cmdLookup.Enabled = False
            cmdAdd.Enabled = False
            cmdDelete.Enabled = False
            Dim sAddText As String = "Quick Add Address"
            Select Case sAddressType
                Case "R"
                    sAddText = "Quick Add Referring Provider"
                Case "F"
                    sAddText = "Quick Add Facility"
                Case "A"
                    sAddText = "Quick Add Attorney"
                Case "E"
                    sAddText = "Quick Add Employer"
                Case "O"
                    sAddText = "Quick Add Other Address"
            End Select
            ' A non-empty FriendlyName on the calling control replaces the caption chosen from the
            ' type code.
            If Not String.IsNullOrEmpty(ctrlCallingControlPassedIn.FriendlyName) Then
                sAddText = "Quick Add " & ctrlCallingControlPassedIn.FriendlyName
            End If
            Me.Text = sAddText
            txtLastName.Focus()
        ElseIf iPassedInUID > -1 Then
            cmdAdd.Enabled = False
            cmdNext.Enabled = False
            cmdFirst.Enabled = False
            cmdLast.Enabled = False
            cmdPrevious.Enabled = False
            cmdLookup.Enabled = False
            cmdDelete.Enabled = False
            If tblAddress.Rows.Count > 0 Then
                iCurrentRow = 0
                ' If the UID is not found, nothing is filled rather than another address.
                Dim rowsAdd() As DataRow = tblAddress.Select("UID=" & iPassedInUID)
                If rowsAdd.Count > 0 Then
                    iCurrentRow = tblAddress.Rows.IndexOf(rowsAdd(0))
                    FillFields()
                End If
            End If
        Else
            ' Browse mode starts on the first address by QCODE. With no rows, nothing is filled.
            If tblAddress.Rows.Count > 0 Then
                iCurrentRow = 0
                FillFields()
            End If
        End If

    End Sub

End Class
