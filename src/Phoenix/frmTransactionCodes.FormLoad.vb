' Builds the transaction code editor when the form loads. It reads picklists, warnings and fee
' schedules from the local connection and binds them to lookup editors. It loads TRANSACTION_CODE
' into an adapter-backed table that can write changes back, and adds editors for the custom fields
' configured for this form. It then picks one of three start modes from the constructor arguments.
' tblTransCodes, iCurrentRow and tblCustomFields are shared, so LoadCustomFields must run before
' FillCustomFields, and iCurrentRow must point at a valid row before any fill.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors

Partial Public Class frmTransactionCodes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' -1 means no specific code was requested; any value above -1 opens the form on that UID with
    ''' navigation locked.
    ''' </summary>
    Dim iPassedInUID As Integer = -1
    ''' <summary>
    ''' -2 means no grid row was passed; with iPassedInUID at -1, any larger value puts the form in
    ''' quick add mode.
    ''' </summary>
    Dim iRowHandlePassedIn As Integer = -2
    Dim tblNDCCodes As DataTable
    Dim tblMessages As DataTable
    Dim blnLoading As Boolean = False

    'Layout Configuration
    Dim iCodeUID As Integer = -1
    Dim sAuditDetails As String = ""
    ''' <summary>
    ''' Holds the UID of the layout row that LoadCustomLayout read last, or -1 when none matched.
    ''' </summary>
    Private iCurrentLayoutUID As Integer = -1
    ''' <summary>
    ''' CustomFieldChanged enables Save only while this is True.
    ''' </summary>
    Dim blnCanSave As Boolean = True

    Dim blnPopupOpen As Boolean = False
    Dim sSavedQCodeText As String = ""
    Dim iFSUID As Integer = -1

    ''' <summary>
    ''' Only stores the arguments; Load chooses the mode from them. For example, New(-1, frmGrid, 5)
    ''' gives quick add, New(42) locks the form to UID 42, and New() browses all codes.
    ''' </summary>
    Public Sub New(Optional ByVal iCallingUID As Integer = -1, Optional ByVal frmCalling As Form = Nothing, Optional ByVal iRowHandle As Integer = -2)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        iPassedInUID = iCallingUID
        frmPassedIn = frmCalling
        iRowHandlePassedIn = iRowHandle
    End Sub

    Private Function IsGridQuickAdd() As Boolean
        ' For example, UID -1 with row handle 0 is quick add, while UID -1 with the default -2 is
        ' a normal browse.
        Return (iPassedInUID = -1 AndAlso iRowHandlePassedIn > -2)
    End Function

    Dim sDefaultPOS As String = ""
    Private Sub frmTransactionCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadPOSCodes()

        ' Each lookup query shows any error in a message box and carries on, so the editor is
        ' still bound, just to a table that has no rows.
        tblWarnings = New DataTable
        Using cmdWarning As New SqlCommand("SELECT UID, QCODE, MESSAGE FROM PKWARNINGS ORDER BY QCODE", cnLocal)
            Try
                Using drMessage As SqlDataReader = cmdWarning.ExecuteReader
                    tblWarnings.Load(drMessage)
                End Using
            Catch ee As Exception
                MsgBox(ee.Message)
            End Try
        End Using
        ' The warning lookup shows QCODE but stores UID, while the category lookups below store
        ' QCODE.
        lupWarningCode.Properties.DataSource = tblWarnings
        lupWarningCode.Properties.DisplayMember = "QCODE"
        lupWarningCode.Properties.ValueMember = "UID"

        tblCategory1 = New DataTable
        ' The three category lookups differ only in PICKLIST_UID and show DESCRIPTION while
        ' storing QCODE.
        Using cmdCat1 As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 10 ORDER BY QCODE", cnLocal)
            Try
                Using drCat1 As SqlDataReader = cmdCat1.ExecuteReader
                    tblCategory1.Load(drCat1)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        lupCodeCat1.Properties.DataSource = tblCategory1
        lupCodeCat1.Properties.DisplayMember = "DESCRIPTION"
        lupCodeCat1.Properties.ValueMember = "QCODE"

        tblCategory2 = New DataTable
        Using cmdCat2 As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 11 ORDER BY QCODE", cnLocal)
            Try
                Using drCat2 As SqlDataReader = cmdCat2.ExecuteReader
                    tblCategory2.Load(drCat2)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        lupCodeCat2.Properties.DataSource = tblCategory2
        lupCodeCat2.Properties.DisplayMember = "DESCRIPTION"
        lupCodeCat2.Properties.ValueMember = "QCODE"

        tblCategory3 = New DataTable
        Using cmdCat3 As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 12 ORDER BY QCODE", cnLocal)
            Try
                Using drCat3 As SqlDataReader = cmdCat3.ExecuteReader
                    tblCategory3.Load(drCat3)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        lupCodeCat3.Properties.DataSource = tblCategory3
        lupCodeCat3.Properties.DisplayMember = "DESCRIPTION"
        lupCodeCat3.Properties.ValueMember = "QCODE"

        tblFeeHeader = New DataTable
        Using cmdFS As New SqlCommand("SELECT * FROM [FEE_HEADER] ORDER BY QCODE", cnLocal)
            Try
                Using drFS As SqlDataReader = cmdFS.ExecuteReader
                    tblFeeHeader.Load(drFS)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Shows the fee schedule NAME and stores its UID.
        lupFeeScheduleName.Properties.DataSource = tblFeeHeader
        lupFeeScheduleName.Properties.DisplayMember = "NAME"
        lupFeeScheduleName.Properties.ValueMember = "UID"

        blnLoading = False

        tblTransCodes = New DataTable
        ' Unlike the lookup loads, nothing here catches errors, so a failure ends Load.
        daTransCode = New SqlDataAdapter("SELECT * FROM TRANSACTION_CODE ORDER BY QCODE", cnLocal)
        tblTransCodes.BeginLoadData()
        ' AddWithKey brings key and column size information into the table, and SetMaxLengths
        ' later reads the MaxLength values.
        daTransCode.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daTransCode.Fill(tblTransCodes)
        tblTransCodes.EndLoadData()
        ' Set up command builder
        cmbTransCode = New SqlCommandBuilder(daTransCode)
        daTransCode.UpdateCommand = cmbTransCode.GetUpdateCommand
        daTransCode.DeleteCommand = cmbTransCode.GetDeleteCommand
        daTransCode.InsertCommand = InsertReadingBack(cmbTransCode, "TRANSACTION_CODE")
        ' Set table PK
        tblTransCodes.PrimaryKey = New DataColumn() {tblTransCodes.Columns(0)}

        ' Custom field editors are created here, before any row is shown, so FillCustomFields can
        ' find them by name.
        LoadCustomFields()
        SetMaxLengths()

        With lupQCODE.Properties
            .DataSource = tblTransCodes
            .DisplayMember = "QCODE"
            .ValueMember = "UID"
            ' PopulateColumns makes one popup column per table column; the list below hides all
            ' but the unnamed ones, such as QCODE, DESCRIPTION and CPT.
            .PopulateColumns()
            .Columns("UID").Visible = False
            .Columns("Send_Description").Visible = False
            .Columns("Type").Visible = False
            .Columns("Payment_Type").Visible = False
            .Columns("Category1").Visible = False
            .Columns("Category2").Visible = False
            .Columns("Category3").Visible = False
            .Columns("Appt_Back_Color").Visible = False
            .Columns("Appt_Duration").Visible = False
            .Columns("CLIA").Visible = False
            .Columns("Taxable").Visible = False
            .Columns("Include_On_CMS").Visible = False
            .Columns("Include_On_UB04").Visible = False
            .Columns("Charge_Patient_Only").Visible = False
            .Columns("Inventory_Remind").Visible = False
            .Columns("Inactive").Visible = False
            .Columns("Recall").Visible = False
            .Columns("Recall_Amount").Visible = False
            .Columns("Recall_Interval").Visible = False
            .Columns("NDCCode").Visible = False
            .Columns("NDCUnitCount").Visible = False
            .Columns("NDCUnitMeasurement").Visible = False
            .Columns("Warning_Code").Visible = False
            .Columns("Retail").Visible = False
            .Columns("Wholesale").Visible = False
            .Columns("On_Hand").Visible = False
            .Columns("Re_Order").Visible = False
            .PopupWidth = 400
        End With

        ' In quick add the form starts blank for a new code, and the lookup buttons, Add and
        ' Delete are switched off so the user stays on that one record.
        If IsGridQuickAdd() Then
            ClearFields(True)
            lupQCODE.Properties.Buttons(0).Enabled = False
            lupQCODE.Properties.Buttons(1).Enabled = False
            lupQCODE.Properties.Buttons(2).Enabled = False
            lupQCODE.Properties.Buttons(3).Enabled = False
            lupQCODE.Properties.Buttons(4).Enabled = False
            lupQCODE.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
            cmdAdd.Enabled = False
            cmdDelete.Enabled = False
            Dim sText As String = "Quick Add Transaction Code"
            If frmPassedIn IsNot Nothing Then
                ' The title takes the caller's text from its first "(", or from two characters
                ' past its first "-". For example, "Ledger (1234)" gives " for (1234)", and
                ' "Ledger - 1234" gives " for 1234". Each branch is taken only when that character
                ' is not among the last two.
                If frmPassedIn.Text.Contains("(") And frmPassedIn.Text.LastIndexOf("(") < frmPassedIn.Text.Length - 2 Then
                    sText += " for " + frmPassedIn.Text.Substring(frmPassedIn.Text.IndexOf("("))
                ElseIf frmPassedIn.Text.Contains("-") And frmPassedIn.Text.LastIndexOf("-") < frmPassedIn.Text.Length - 2 Then
                    sText += " for " + frmPassedIn.Text.Substring(frmPassedIn.Text.IndexOf("-") + 2)
                End If
            End If
            Me.Text = sText
            txtDescription.Focus()
        ElseIf iPassedInUID > -1 Then
            cmdAdd.Enabled = False
            cmdDelete.Enabled = False
            If tblTransCodes.Rows.Count > 0 Then
                iCurrentRow = 0
                ' The filter is built from an Integer, so the expression needs no quoting.
                Dim foundRows As DataRow() = tblTransCodes.Select("UID=" & iPassedInUID)
                If foundRows.Count > 0 Then
                    ' iCurrentRow is an index into tblTransCodes.Rows, which FillCustomFields
                    ' reads directly.
                    iCurrentRow = tblTransCodes.Rows.IndexOf(foundRows(0))
                End If
                FillFields()
                lupQCODE.Properties.Buttons(0).Enabled = False
                lupQCODE.Properties.Buttons(1).Enabled = False
                lupQCODE.Properties.Buttons(2).Enabled = False
                lupQCODE.Properties.Buttons(3).Enabled = False
                lupQCODE.Properties.Buttons(4).Enabled = False
                lupQCODE.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.OnlyInPopup
                ' Disabling the whole lookup keeps the user on the passed-in code.
                lupQCODE.Enabled = False
            End If
        Else
            ' Browse mode opens on the first code in QCODE order.
            If tblTransCodes.Rows.Count > 0 Then
                iCurrentRow = 0
                FillFields()
            Else
                ' No code to show: the form starts cleared for a new one, as Add leaves it.
                ClearFields()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebinds both place-of-service lookups to one shared table, so reloading refreshes both.
    ''' </summary>
    Public Sub LoadPOSCodes()
        'Load Place of Service Codes
        tblPOS = New DataTable
        Using cmdPOS As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE [PICKLIST_UID]=13 ORDER BY QCODE", cnLocal)
            Try
                Using drPOS As SqlDataReader = cmdPOS.ExecuteReader
                    tblPOS.Load(drPOS)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        lupPOS.Properties.DataSource = tblPOS
        lupPOS.Properties.DisplayMember = "QCODE"
        ' Both display and value are QCODE, so the stored value is the code text itself.
        lupPOS.Properties.ValueMember = "QCODE"
        lupFeeSchedulePOS.Properties.DataSource = tblPOS
        lupFeeSchedulePOS.Properties.DisplayMember = "QCODE"
        lupFeeSchedulePOS.Properties.ValueMember = "QCODE"
        Using cmdDefaultPOS As New SqlCommand("SELECT DEFAULT_POS FROM PREFERENCES", cnLocal)
            Try
                Using drPOS As SqlDataReader = cmdDefaultPOS.ExecuteReader
                    While drPOS.Read
                        ' The loop keeps the last row read; when PREFERENCES has no rows,
                        ' sDefaultPOS keeps its previous value, which starts as "".
                        sDefaultPOS = drPOS.Item(0).ToString
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' These lengths come from the schema that AddWithKey loaded, so editor limits follow the
    ''' database column sizes.
    ''' </summary>
    Private Sub SetMaxLengths()
        'Set Max Lengths
        txtDescription.Properties.MaxLength = tblTransCodes.Columns("DESCRIPTION").MaxLength
        lupQCODE.Properties.MaxLength = tblTransCodes.Columns("QCODE").MaxLength
        txtDefaultCPT.Properties.MaxLength = tblTransCodes.Columns("CPT").MaxLength
    End Sub

    Private Sub LoadCustomLayout()
        Dim sXML As String = ""
        ' USERS_ASSIGNED is matched as a pipe-delimited list, so "|admin|ops|" matches the user
        ' "admin". When several layouts match, the last row read wins for both the UID and the
        ' XML.
        Using cmdLayout As New SqlCommand("SELECT UID, XML FROM [FORM_LAYOUTS] WHERE [Layout_Form]='Transaction_Code' and USERS_ASSIGNED LIKE '%|' + @CurrentUser + '|%'", cnLocal)
            cmdLayout.Parameters.AddWithValue("@CurrentUser", frmMain2.lblCurrentUser.Text)
            Try
                Using drLayout As SqlDataReader = cmdLayout.ExecuteReader
                    While drLayout.Read
                        iCurrentLayoutUID = CInt(drLayout.Item(0))
                        sXML = drLayout.Item(1).ToString
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' An empty result leaves the designer layout in place.
        If sXML <> "" Then LoadThisXMLLayout(sXML)
    End Sub

    Private Sub LoadThisXMLLayout(ByVal sXML As String)
        ' The XML goes through a fixed file under the common application data folder because
        ' RestoreLayoutFromXml is given a file path here.
        Dim sTempDir As String = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) + "SELRABEX\Phoenix"
        Dim sFile As String = sTempDir + "\Layout.xml"
        ' XML of one character or less is ignored.
        If sXML.Length > 1 Then
            If Not IO.Directory.Exists(sTempDir) Then
                IO.Directory.CreateDirectory(sTempDir)
            End If
            If IO.File.Exists(sFile) Then
                ' Any existing file at that path is removed first, and the file is deleted again
                ' after the restore.
                IO.File.Delete(sFile)
            End If
            If sXML <> "" Then
                IO.File.WriteAllText(sFile, sXML)
                layoutControlTransactionCode.RestoreLayoutFromXml(sFile)
                IO.File.Delete(sFile)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each CUSTOM_FIELDS row adds a layout item named from LAYOUT_CONTROL_NAME and an editor named
    ''' from CONTROL_NAME, and FillCustomFields looks the editor up by that name. If the query
    ''' fails, no custom editors are added.
    ''' </summary>
    Private Sub LoadCustomFields()
        'Load data
        tblCustomFields = New DataTable
        Using cmdCustomFields As New SqlCommand("SELECT * FROM CUSTOM_FIELDS WHERE FORM='TRANSACTION_CODE'", cnLocal)
            Try
                Using drCustomFields As SqlDataReader = cmdCustomFields.ExecuteReader
                    tblCustomFields.Load(drCustomFields)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        If tblCustomFields.Rows.Count > 0 Then
            For Each dr As DataRow In tblCustomFields.Rows
                Dim aItems() As String
                Dim sItems As String
                Dim lci As New DevExpress.XtraLayout.LayoutControlItem
                lci = layoutControlTransactionCode.AddItem
                lci.Name = dr("LAYOUT_CONTROL_NAME").ToString
                lci.Text = dr("CAPTION").ToString
                ' A CONTROL_TYPE other than "txt" or "cbo" still gets a captioned layout item, but
                ' with no editor in it.
                Select Case dr("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txtCustom As New DevExpress.XtraEditors.TextEdit
                        txtCustom.Name = dr("CONTROL_NAME").ToString
                        AddHandler txtCustom.TextChanged, AddressOf CustomFieldChanged
                        ' The limit is applied only when MAXLENGTH is numeric; a DBNull value
                        ' leaves the editor's default limit.
                        If IsNumeric(dr("MAXLENGTH")) Then
                            txtCustom.Properties.MaxLength = CInt(dr("MAXLENGTH"))
                        End If
                        lci.Control = txtCustom
                    Case "cbo"
                        Dim cboCustom As New DevExpress.XtraEditors.ComboBoxEdit
                        cboCustom.Name = dr("CONTROL_NAME").ToString
                        ' Hiding the text editor means the user can only pick from the list and
                        ' cannot type a value.
                        cboCustom.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
                        AddHandler cboCustom.SelectedIndexChanged, AddressOf CustomFieldChanged
                        If dr("ITEMS").ToString <> "" Then
                            sItems = dr("ITEMS").ToString
                            ' Items are stored one per line, so line feeds are dropped and the
                            ' text is split on carriage returns. For example, "A" CR LF "B" gives
                            ' {"A", "B"}, and a trailing newline adds an empty item.
                            sItems = sItems.Replace(Chr(10), "")
                            aItems = sItems.Split(Chr(13))
                            cboCustom.Properties.Items.AddRange(aItems)
                        End If
                        lci.Control = cboCustom
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Wired to every custom editor's change event, so any edit enables Save unless blnCanSave is
    ''' False.
    ''' </summary>
    Private Sub CustomFieldChanged()
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Copies values from row iCurrentRow into the custom editors. Fields whose FIELD is not a
    ''' column of tblTransCodes, or whose editor is not found, are skipped and keep their previous
    ''' contents.
    ''' </summary>
    Private Sub FillCustomFields()
        If tblCustomFields.Rows.Count > 0 Then
            For Each dr As DataRow In tblCustomFields.Rows
                Select Case dr("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txtCustom As DevExpress.XtraEditors.TextEdit = layoutControlTransactionCode.GetControlByName(dr("CONTROL_NAME").ToString)
                        If Not txtCustom Is Nothing Then
                            If tblTransCodes.Columns.Contains(dr("FIELD").ToString) Then txtCustom.Text = tblTransCodes.Rows(iCurrentRow)(dr("FIELD").ToString).ToString
                        End If
                    Case "cbo"
                        Dim cboCustom As DevExpress.XtraEditors.ComboBoxEdit = layoutControlTransactionCode.GetControlByName(dr("CONTROL_NAME").ToString)
                        If Not cboCustom Is Nothing Then
                            If tblTransCodes.Columns.Contains(dr("FIELD").ToString) Then
                                ' Fields whose DATATYPE starts with "nvar" hold the item text; all
                                ' other types hold the selected index.
                                If dr("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    cboCustom.Text = tblTransCodes.Rows(iCurrentRow)(dr("FIELD").ToString).ToString
                                Else
                                    ' A DBNull or non-numeric value leaves the combo unchanged.
                                    If IsNumeric(tblTransCodes.Rows(iCurrentRow)(dr("FIELD"))) Then  'SelectedIndex
                                        ' The index is applied only when it is in range. For
                                        ' example, with 3 items the value 2 selects the third
                                        ' item, while 3 fails the Count check and the selection
                                        ' stays as it was.
                                        If cboCustom.Properties.Items.Count > tblTransCodes.Rows(iCurrentRow)(dr("FIELD")) Then
                                            cboCustom.SelectedIndex = CInt(tblTransCodes.Rows(iCurrentRow)(dr("FIELD")))
                                        End If
                                    End If
                                End If
                            End If
                        End If
                End Select
            Next
        End If

    End Sub

End Class
