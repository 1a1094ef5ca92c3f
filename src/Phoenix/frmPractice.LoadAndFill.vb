' Sets up the practice settings form: it applies a saved per-user screen layout, fills the lookup
' editors from pick-list and insurance queries, then copies the single PRACTICE row into the edit
' controls. frmPractice_Load builds all lookup tables before calling FillFields, so the qualifier
' editors already have data sources when their values are set. FillFields clears every control,
' writes the row, runs LoadExceptions and leaves Save disabled. LoadCustomLayout finds the layout
' XML in the database and passes it to LoadThisXMLLayout, which restores it through a temporary
' file.
Imports System.Data.SqlClient



Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors

Partial Public Class frmPractice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches rows whose USERS_ASSIGNED holds the current user between pipes, so '|ANNA|BOB|'
    ''' matches user BOB, while the pipes stop BOB matching inside '|BOBBY|'. If several rows match,
    ''' the loop keeps the UID and XML of the last one read. A query error is shown in a message box
    ''' and leaves sXML empty, so no layout is applied.
    ''' </summary>
    Private Sub LoadCustomLayout()
        Dim sSQL As String, sXML As String

        sSQL = "SELECT UID, XML FROM [FORM_LAYOUTS] WHERE [Layout_Form]='PRACTICE' and USERS_ASSIGNED LIKE '%|' + @CurrentUser + '|%'"

        sXML = ""
        Using cmd As New SqlClient.SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@CurrentUser", frmMain2.lblCurrentUser.Text)
            Try
                Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    Do While rdr.Read
                        iCurrentLayoutUID = rdr.Item(0)
                        sXML = rdr.Item(1).ToString
                    Loop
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
    ''' The layout provider restores from a file path, so the XML is written to Layout.xml under the
    ''' common application data folder, restored and then deleted. A leftover file of that name is
    ''' removed first. Input of zero or one character does nothing.
    ''' </summary>
    Private Sub LoadThisXMLLayout(ByVal sXML As String)
        Dim sPath As String
        Dim sLayoutFile As String

        sPath = EndingSlash(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"

        sLayoutFile = sPath & "\Layout.xml"

        If sXML.Length > 1 Then
            If Not IO.Directory.Exists(sPath) Then
                IO.Directory.CreateDirectory(sPath)
            End If

            If IO.File.Exists(sLayoutFile) = True Then
                IO.File.Delete(sLayoutFile)
            End If
            If sXML <> "" Then
                IO.File.WriteAllText(sLayoutFile, sXML)
                LayoutControlProvider.RestoreLayoutFromXml(sLayoutFile)
                IO.File.Delete(sLayoutFile)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each lookup query catches its own error, shows it, and continues with an empty table. Only a
    ''' failed PRACTICE query stops the load.
    ''' </summary>
    Private Sub frmPractice_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Zip suggestions come from acsZip and append the rest of the best match as the user
        ' types.
        txtZip.MaskBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtZip.MaskBox.AutoCompleteCustomSource = acsZip
        txtZip.MaskBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        tblQualifiers = New DataTable
        ' The display text joins description and code, so description ABC with code 12 shows as
        ' ABC(12). In SQL Server a NULL description makes the whole display NULL.
        Using cmd As New SqlCommand("SELECT QCODE, DESCRIPTION + '(' + QCODE + ')' AS DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 3 ORDER BY QCODE", cnLocal)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblQualifiers.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' All four qualifier editors share this one DataTable. They show DESCRIPTION and store
        ' QCODE, which matches the codes FillFields writes from QUALIFIER1 and QUALIFIER2.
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
        Using cmd As New SqlCommand("SELECT QCODE, NAME, UID FROM INSURANCE ORDER BY QCODE", cnLocal)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblIns.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Unlike the qualifiers, the insurance editor stores the UID and shows NAME.
        sluExInsurance.Properties.DataSource = tblIns
        sluExInsurance.Properties.DisplayMember = "NAME"
        sluExInsurance.Properties.ValueMember = "UID"

        tblInsCat = New DataTable
        Using cmd As New SqlCommand("SELECT QCODE, DESCRIPTION, UID FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 6 ORDER BY QCODE", cnLocal)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblInsCat.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Categories come from pick list 6 and are also keyed by UID.
        sluExInsuranceCategory.Properties.DataSource = tblInsCat
        sluExInsuranceCategory.Properties.DisplayMember = "DESCRIPTION"
        sluExInsuranceCategory.Properties.ValueMember = "UID"


        tblPractice = New DataTable
        Using cmd As New SqlCommand("SELECT * FROM PRACTICE", cnLocal)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblPractice.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Exiting here skips FillFields, so the controls keep their designer values and
                ' LoadExceptions is not run.
                Exit Sub
            End Try
        End Using
        FillFields()
    End Sub
    ''' <summary>
    ''' Blanks every edit control and resets the tax-ID choice to index 0, so FillFields starts from
    ''' a known state even when no row exists.
    ''' </summary>
    Private Sub ClearFields()
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtCity.Text = ""
        txtExtension.Text = ""
        txtFax.Text = ""
        txtFullName.Text = ""
        txtHomeEmail.Text = ""
        txtID1.Text = ""
        txtID2.Text = ""
        txtMobile.Text = ""
        txtNPI.Text = ""
        txtPhone.Text = ""
        lupQualifier1.EditValue = ""
        lupQualifier2.EditValue = ""
        txtState.Text = ""
        txtTaxonomy.Text = ""
        txtWorkEmail.Text = ""
        txtZip.Text = ""
        ' Index 0 is the default choice; FillFields only ever switches it to index 1.
        cboUseTaxID.SelectedIndex = 0
        txtSSN.Text = ""
        txtTaxID.Text = ""
        txtPayToName.EditValue = ""
        txtPayToAddress1.Text = ""
        txtPayToAddress2.Text = ""
        txtPayToCity.Text = ""
        txtPayToFax.Text = ""
        txtPayToPhone.Text = ""
        txtPayToState.Text = ""
        txtPayToZip.Text = ""
        txtExtra1.Text = ""
        txtExtra2.Text = ""
        txtExtra3.Text = ""

        cmdSave.Enabled = False
    End Sub
    ''' <summary>
    ''' Only the first PRACTICE row is used, and any further rows are ignored. blnLoading is set
    ''' before the controls are written.
    ''' </summary>
    Private Sub FillFields()
        blnLoading = True

        ClearFields()

        ' With no rows, the controls stay blank from ClearFields, but LoadExceptions still runs.
        If tblPractice.Rows.Count > 0 Then
            txtAddress1.Text = tblPractice.Rows(0).Item("ADDRESS").ToString
            txtAddress2.Text = tblPractice.Rows(0).Item("ADDRESS2").ToString
            txtCity.Text = tblPractice.Rows(0).Item("CITY").ToString
            txtExtension.Text = tblPractice.Rows(0).Item("EXT").ToString
            txtFax.Text = tblPractice.Rows(0).Item("FAX").ToString
            txtFullName.Text = tblPractice.Rows(0).Item("NAME").ToString
            txtHomeEmail.Text = tblPractice.Rows(0).Item("HOME_EMAIL").ToString
            txtID1.Text = tblPractice.Rows(0).Item("ID1").ToString
            txtID2.Text = tblPractice.Rows(0).Item("ID2").ToString
            txtMobile.Text = tblPractice.Rows(0).Item("MOBILE").ToString
            txtNPI.Text = tblPractice.Rows(0).Item("NPI").ToString
            txtPhone.EditValue = tblPractice.Rows(0).Item("PHONE").ToString
            lupQualifier1.EditValue = tblPractice.Rows(0).Item("QUALIFIER1").ToString
            lupQualifier2.EditValue = tblPractice.Rows(0).Item("QUALIFIER2").ToString
            txtState.Text = tblPractice.Rows(0).Item("STATE").ToString
            txtTaxonomy.Text = tblPractice.Rows(0).Item("TAXONOMY").ToString
            txtWorkEmail.Text = tblPractice.Rows(0).Item("WORK_EMAIL").ToString
            txtZip.Text = tblPractice.Rows(0).Item("ZIP").ToString
            ' Index 1 is chosen only when USE_TAX_ID is numeric and equals 1. DBNull fails
            ' IsNumeric, and values such as 0 or 2 leave index 0.
            If IsNumeric(tblPractice.Rows(0).Item("USE_TAX_ID")) Then
                If tblPractice.Rows(0).Item("USE_TAX_ID") = 1 Then
                    cboUseTaxID.SelectedIndex = 1
                End If
            End If
            txtSSN.Text = tblPractice.Rows(0).Item("SSN").ToString
            txtTaxID.Text = tblPractice.Rows(0).Item("TAXID").ToString
            txtPayToName.EditValue = tblPractice.Rows(0).Item("PAY_TO_NAME").ToString
            txtPayToAddress1.Text = tblPractice.Rows(0).Item("PAY_TO_ADDRESS1").ToString
            txtPayToAddress2.Text = tblPractice.Rows(0).Item("PAY_TO_ADDRESS2").ToString
            txtPayToCity.Text = tblPractice.Rows(0).Item("PAY_TO_CITY").ToString
            txtPayToFax.Text = tblPractice.Rows(0).Item("PAY_TO_FAX").ToString
            txtPayToPhone.Text = tblPractice.Rows(0).Item("PAY_TO_PHONE").ToString
            txtPayToState.Text = tblPractice.Rows(0).Item("PAY_TO_STATE").ToString
            txtPayToZip.Text = tblPractice.Rows(0).Item("PAY_TO_ZIP").ToString
            txtExtra1.Text = tblPractice.Rows(0).Item("EXTRA1").ToString
            txtExtra2.Text = tblPractice.Rows(0).Item("EXTRA2").ToString
            txtExtra3.Text = tblPractice.Rows(0).Item("EXTRA3").ToString

        End If

        ' Runs whether or not a practice row was found.
        LoadExceptions()

        ' Save is disabled again after LoadExceptions, so the form opens with Save off whatever
        ' the fill steps changed.
        cmdSave.Enabled = False
    End Sub
End Class
