' Sets up an EDI connection editing form: the load handler reads every EDI_HEADER row into an
' updatable table, picks the starting row from a code passed in beforehand, and either fills the
' fields from that row or, when the table is empty, prepares a blank new connection. FillFields
' and ClearFields share the blnLoading flag, iEDICxUID and the Save button state, so that filling
' controls in code does not count as an edit. The per-user saved layout is read from FORM_LAYOUTS
' and applied through a temporary file.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting.Native

Partial Public Class frmEDIConnection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes effect only when called before the form's Load event, because the load handler reads
    ''' sPassedInQCode to choose the first row shown.
    ''' </summary>
    Public Sub InitializeValues(sQCode As String)
        sPassedInQCode = sQCode
    End Sub
    Private Sub LoadCustomLayout()
        Dim sSQL As String
        Dim sXML As String = ""

        ' USERS_ASSIGNED holds user names between pipe characters, so the LIKE pattern matches the
        ' whole name only: "|ann|" matches for user ann but not for user an.
        sSQL = "SELECT UID, XML FROM [FORM_LAYOUTS] WHERE [Layout_Form]='EDI_CONNECTION' and USERS_ASSIGNED LIKE '%|' + @CurrentUser + '|%'"

        Using cmdLayout As New SqlClient.SqlCommand(sSQL, cnLocal)
            cmdLayout.Parameters.AddWithValue("@CurrentUser", frmMain2.lblCurrentUser.Text)
            Try
                Using readerLayout As SqlClient.SqlDataReader = cmdLayout.ExecuteReader()
                    ' If several layouts match this user, each row overwrites the previous values,
                    ' so the last row read supplies both iCurrentLayoutUID and the XML.
                    While readerLayout.Read

                        iCurrentLayoutUID = CInt(readerLayout(0))
                        sXML = readerLayout(1).ToString


                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
        End Using
        ' No matching row, or a failed query, leaves sXML empty, and the designed layout stays in
        ' place.
        If sXML <> "" Then
            LoadThisXMLLayout(sXML)
        End If
    End Sub
    Private Sub LoadThisXMLLayout(sXML As String)
        Dim sLayoutFolder As String = "SELRABEX\Phoenix"
        ' The layout is restored from a file path, so the XML is written to a shared
        ' application-data folder, read back, and then deleted.
        Dim sLayoutPath As String = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) + sLayoutFolder
        Dim sLayoutFullPath As String = sLayoutPath + "\" + "Layout.xml"

        ' Save the layout to the Phoenix folder
        If sXML.Length > 1 Then
            If Not Directory.Exists(sLayoutPath) Then
                Directory.CreateDirectory(sLayoutPath)
            End If
            If File.Exists(sLayoutFullPath) Then
                File.Delete(sLayoutFullPath)
            End If
            If sXML <> "" Then
                File.WriteAllText(sLayoutFullPath, sXML)
                layoutControlEDI.RestoreLayoutFromXml(sLayoutFullPath)
                File.Delete(sLayoutFullPath)
            End If
        End If
    End Sub

    Private Sub frmEDIConnection_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        tblEDICx = New DataTable
        ' With AddWithKey, Fill also brings the table's key information into the schema, which the
        ' command builder below needs to build its update and delete statements.
        daEDICx = New SqlClient.SqlDataAdapter("SELECT * FROM EDI_HEADER ORDER BY QCODE", cnLocal)
        tblEDICx.BeginLoadData()
        daEDICx.MissingSchemaAction = MissingSchemaAction.AddWithKey

        ' Fill the open table
        daEDICx.Fill(tblEDICx)
        tblEDICx.EndLoadData()

        cmbEDICx = New SqlClient.SqlCommandBuilder(daEDICx)
        daEDICx.UpdateCommand = cmbEDICx.GetUpdateCommand
        daEDICx.DeleteCommand = cmbEDICx.GetDeleteCommand
        daEDICx.InsertCommand = InsertReadingBack(cmbEDICx, "EDI_HEADER")

        ' The key column is set to column index 1, and Rows.Find below looks up the passed code
        ' against it.
        tblEDICx.PrimaryKey = New DataColumn() {tblEDICx.Columns(1)}

        txtQCode.AutoCompleteCustomSource.AddRange((From row In tblEDICx.Rows.Cast(Of DataRow)()
                                                    Select CStr(row("QCODE"))).ToArray())


        If tblEDICx.Rows.Count > 0 Then
            If sPassedInQCode <> "" Then
                ' If the code is not found, iCurrentRow is left at its previous value and that row
                ' is shown.
                Dim dr As DataRow = tblEDICx.Rows.Find(sPassedInQCode)

                If Not IsNothing(dr) Then iCurrentRow = tblEDICx.Rows.IndexOf(dr)

            Else
                iCurrentRow = 0
            End If

            FillFields()

        Else
            'No EDI Connections Set Up Yet

            'Get the File Types
            tblFileTypes = New DataTable("FILE_TYPES")
            Using cmdFileTypes As New SqlClient.SqlCommand("SELECT [QCODE],[DESCRIPTION] FROM [PHX_SHARED].[dbo].[FILE_TYPES]", cnLocal)
                Try
                    Using readerFileTypes As SqlClient.SqlDataReader = cmdFileTypes.ExecuteReader
                        tblFileTypes.Load(readerFileTypes)
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)

                End Try
            End Using

            lupFileType.Properties.DataSource = tblFileTypes
            lupFileType.Properties.DisplayMember = "DESCRIPTION"
            lupFileType.Properties.ValueMember = "QCODE"

            LoadInsuranceCompanies()
            ' Filling the lists above raises their change handlers; nothing is edited yet. The
            ' form then starts a new connection as Add does (iEDICxUID -1: Save inserts it).
            cmdSave.Enabled = False
            ClearFields("A")
        End If

        ' This folder chain ends in the default file path that ClearFields puts into txtFilePath.
        If Not IO.Directory.Exists("C:\ProgramData\SELRABEX") Then
            System.IO.Directory.CreateDirectory("C:\ProgramData\SELRABEX")
        End If
        If Not IO.Directory.Exists("C:\ProgramData\SELRABEX\PHX") Then
            System.IO.Directory.CreateDirectory("C:\ProgramData\SELRABEX\PHX")
        End If
        If Not IO.Directory.Exists("C:\ProgramData\SELRABEX\PHX\ANSIFILES") Then
            System.IO.Directory.CreateDirectory("C:\ProgramData\SELRABEX\PHX\ANSIFILES")
        End If

    End Sub
    ''' <summary>
    ''' sArea selects which groups to blank. "A" clears every group and also resets the UID to -1,
    ''' the code, the name, the payer source and the file type. "X" clears every group except that
    ''' first one, and the letters S, R, C, D and F each clear one group.
    ''' </summary>
    Private Sub ClearFields(Optional sArea As String = "A")

        If "A".Contains(sArea) Then
            iEDICxUID = -1
            txtQCode.Text = ""
            txtConnectionName.Text = ""
            cboPayerIDSource.SelectedIndex = -1
            lupFileType.EditValue = "837P"
            slastFileTypeSelected = "837P"

        End If
        If "ASX".Contains(sArea) Then
            cboTestProd.SelectedIndex = 0
            cboSubmitterType.SelectedIndex = 0
            txtSubmitterLast.Text = ""
            txtSubmitterFIrst.Text = ""
            txtContactName.Text = ""
            txtContactPhone.EditValue = ""
            txtContactEmail.Text = ""
            txtSubmitterID.Text = ""

        End If

        If "ARX".Contains(sArea) Then
            txtReceiverID.Text = ""
            txtReceiverName.Text = ""

        End If

        If "ACX".Contains(sArea) Then
            cboCommMethod.SelectedIndex = 0
            cboKeyAlgorithm.SelectedIndex = 0
            txtCommunicationsAddress.Text = ""
            txtCommunicationsPort.Text = "22"
            txtUserName.Text = ""
            txtPassword.Text = ""
            txtUploadPath.Text = ""
            txtToken.Text = ""
            txtServiceID.Text = ""
        End If

        If "ADX".Contains(sArea) Then
            flxFTPDownloadPaths.Rows.Clear()
        End If
        If "AFX".Contains(sArea) Then
            txtRename.Text = ""
            txtCompress.Text = ""
            txtEncryptionPassword.Text = ""
            cboFileOptions.SelectedIndex = 0
            txtFilePath.Text = "C:\ProgramData\SELRABEX\PHX\ANSIFILES"

        End If
        ' Blanking the fields is not an edit, so the Save button is switched off after every call.
        cmdSave.Enabled = False
    End Sub
    Private Sub FillFields()

        Dim sSQL As String

        ' blnLoading stays True while controls are filled. It is reset on the error path before
        ' Exit Sub as well as at the normal end, so a failure does not leave it set.
        blnLoading = True

        ' Clears everything first, so no value from the previous connection stays in a field that
        ' the new row leaves empty.
        ClearFields("A")

        Try
            LoadPayerIDSources()

            iEDICxUID = tblEDICx.Rows(iCurrentRow)("UID")
            txtConnectionName.Text = tblEDICx.Rows(iCurrentRow)("CX_NAME").ToString
            txtQCode.Text = tblEDICx.Rows(iCurrentRow)("QCODE").ToString

            ' The stored payer source is selected only when it is non-empty and appears in the
            ' list that LoadPayerIDSources has just filled. Otherwise the selection stays at -1
            ' from ClearFields.
            If (tblEDICx.Rows(iCurrentRow)("PAYER_ID_SOURCE").ToString <> "") And cboPayerIDSource.Items.Contains(tblEDICx.Rows(iCurrentRow)("PAYER_ID_SOURCE").ToString) Then
                cboPayerIDSource.SelectedIndex = cboPayerIDSource.Items.IndexOf(tblEDICx.Rows(iCurrentRow)("PAYER_ID_SOURCE").ToString)
            End If
            FillEDIDetails("X", "837P")

            LoadInsuranceCompanies()

            FillFileTypes()

            cboCompanionGuideType.SelectedIndex = 0
            ' The fill calls above can enable Save through change handlers, so it is disabled
            ' again here and once more after blnLoading is reset.
            cmdSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
            blnLoading = False
            Exit Sub
        End Try

        blnLoading = False
        cmdSave.Enabled = False

    End Sub
    Private Sub FillFileTypes()
        ' COMM_METHOD codes 0 to 4 become display names, and any other code or a missing detail
        ' row gives an empty string. For example, a stored 1 appears as FTPS.
        Dim sSQL As String = "SELECT FILE_TYPES.QCODE, FILE_TYPES.DESCRIPTION, CASE EDI_DETAIL.COMM_METHOD WHEN 0 then 'SFTP' WHEN 1 then 'FTPS' WHEN 2 then 'FTP' "
        sSQL += "WHEN 3 then 'Web Page' WHEN 4 THEN 'HTTPS' ELSE '' END AS Communication_Method, ISNULL(EDI_DETAIL.ADDRESS, '') AS ADDRESS, "
        ' ISNULL turns the missing details of an unconfigured file type into empty strings, so the
        ' grid shows blanks instead of nulls.
        sSQL += "ISNULL(EDI_DETAIL.USER_NAME, '') AS USER_NAME, ISNULL(EDI_DETAIL.RENAME, '') as FILE_NAME, ISNULL(EDI_DETAIL.UPLOAD_PATH, '') "
        ' The RIGHT JOIN lists every file type, with empty details where none exist for this
        ' connection. Detail rows of other connections are not joined. With @UID = -1, every
        ' file type appears with empty details.
        sSQL += "as UPLOAD_PATH  FROM EDI_DETAIL RIGHT OUTER JOIN PHX_SHARED.dbo.FILE_TYPES ON EDI_DETAIL.FILE_TYPE = FILE_TYPES.QCODE AND EDI_DETAIL.EDI_UID = @UID"

        blnLoading = True

        ' A new table is built on each call, so the lookup is rebound to current rows for the
        ' selected connection instead of adding to the old ones.
        tblFileTypes = New DataTable("FILE_TYPES")

        Using cmdFileTypes As New SqlClient.SqlCommand(sSQL, cnLocal)
            cmdFileTypes.Parameters.AddWithValue("@UID", iEDICxUID)
            Try
                Using readerFileTypes As SqlClient.SqlDataReader = cmdFileTypes.ExecuteReader
                    tblFileTypes.Load(readerFileTypes)
                End Using
            Catch ex As Exception
                ' On a query error the message is shown and the empty table is still bound, so the
                ' lookup shows no file types.
                MsgBox(ex.Message)

            End Try

        End Using
        lupFileType.Properties.DataSource = tblFileTypes
        lupFileType.Properties.DisplayMember = "DESCRIPTION"
        lupFileType.Properties.ValueMember = "QCODE"

    End Sub

End Class
