' Sets up the user maintenance form. On load it enables buttons by permission, builds the report
' nodes of the security tree, loads the template lookup and hooks edit events to DataChanged. A
' timer tick then loads the user and security tables through SqlDataAdapters with generated
' commands, and fills or clears the editor. The Save button's Enabled state acts as the
' unsaved-changes flag: DataChanged turns it on unless blnLoading is set, and Add, closing and F2
' check it. Delete sets the security row's STATUS to 4, writes it through daSecurity and records
' an audit entry.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmUsers
    Inherits phxBaseForm


    ''' <summary>
    ''' This runs before any user table is loaded, so Save starts enabled only when the user may
    ''' save and iUID is not the -1 no-record marker.
    ''' </summary>
    Private Sub frmUsers_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        cmdAdd.Enabled = blnCanNew
        cmdSave.Enabled = blnCanSave AndAlso iUID <> -1
        cmdDelete.Enabled = blnCanDelete

        SetupForm()

    End Sub

    Private Sub cmdDelete_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdDelete.Click

        ' iUID is -1 after ClearFields, so there is nothing to remove.
        If iUID > -1 Then
            If MsgBox("Are you sure you wish to remove access for this user: " & lupQCODE.Text & "?", vbYesNoCancel, "Confirm Remove Access") = vbYes Then
                ' Find works because LoadUserTables makes USER_UID the primary key of
                ' tblUserSecurity. A user with no security row gets no STATUS change, but the
                ' update and the audit entry still run.
                Dim dr As DataRow = tblUserSecurity.Rows.Find(iUID)
                If dr IsNot Nothing Then
                    ' Removal is a status change, so the row stays in USER_SECURITY.
                    dr("STATUS") = 4
                End If
                optStatus.SelectedIndex = 4
                ' The row is written straight to the database on the next line, so no pending edit
                ' is left to save.
                cmdSave.Enabled = False
                daSecurity.Update(tblUserSecurity)
                AuditTrail(conTableName, "D", conTableName, iUID, "REMOVED USER " & txtLastName.Text & ", " & txtFirstName.Text, "", "", "")
            End If
        End If

    End Sub

    Private Sub cmdAdd_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdAdd.Click

        ' Yes saves first, and if Save is still enabled afterwards the save did not complete, so
        ' no new record is started. Cancel abandons the add, and No discards the edits.
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case vbYes
                    SaveFields()
                    If cmdSave.Enabled Then
                        Exit Sub
                    End If
                Case vbCancel
                    Exit Sub
            End Select
        End If

        ClearFields()
        ' A new record starts at status index 1, invited now by the current user, taking both the
        ' text and the Tag of frmMain2's label.
        optStatus.SelectedIndex = 1
        dtpInvitedOn.EditValue = Now
        txtInvitedBy.Text = frmMain2.lblCurrentUser.Text
        txtInvitedBy.Tag = frmMain2.lblCurrentUser.Tag

    End Sub

    Private Sub cmdSave_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdSave.Click

        SaveFields()

    End Sub

    Private Sub cmdLoadImage_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdLoadImage.Click

        picUserImage.LoadImage()

    End Sub

    Private Sub cmdClearImage_Click(sender As Object, e As EventArgs) Handles cmdClearImage.Click

        picUserImage.Image = Nothing
        ' Clearing the image counts as an edit. The button is also wired to DataChanged, which
        ' applies the same rule.
        cmdSave.Enabled = blnCanSave AndAlso iUID <> -1

    End Sub

    Private Sub frmUsers_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' This uses the same prompt as Add. e.Cancel keeps the form open when the user cancels, or
        ' when Save stays enabled after a save attempt.
        If cmdSave.Enabled Then
            Select Case MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")
                Case vbYes
                    SaveFields()
                    If cmdSave.Enabled Then
                        e.Cancel = True
                    End If
                Case vbCancel
                    e.Cancel = True
            End Select
        End If

    End Sub

    Private Sub frmUsers_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Escape closes the form through the FormClosing prompt. F2 and Insert act only when their
        ' button is enabled, so the permission checks still apply.
        Select Case e.KeyCode
            Case Keys.Escape
                Close()
            Case Keys.F2
                If cmdSave.Enabled Then
                    cmdSave_Click(sender, e)
                End If
            Case Keys.Insert
                If cmdAdd.Enabled Then
                    cmdAdd_Click(sender, e)
                End If
        End Select
    End Sub

    Private Sub SetupForm()

        ' Find searches all levels and returns an array, so indexing (0) throws if no node named
        ' nodeAllReports exists.
        Dim objNode As TreeNode = tvwSecurityProfile.Nodes.Find("nodeAllReports", True)(0)
        LoadReportSecurityNodes(objNode)
        LoadSecurityTemplates()
        WireDataChangedHandlers()

        CenterToParent()
        ' Data loading is left to tmrGo_Tick, so LoadUserTables runs only after Load has returned.
        tmrGo.Enabled = True
    End Sub

    Private Sub WireDataChangedHandlers()

        ' Each of these events marks the record dirty through DataChanged. Programmatic changes,
        ' including tree checks, must happen while blnLoading is set.
        AddHandler txtFullName.EditValueChanged, AddressOf DataChanged
        AddHandler txtFirstName.EditValueChanged, AddressOf DataChanged
        AddHandler txtLastName.EditValueChanged, AddressOf DataChanged
        AddHandler txtMiddleName.EditValueChanged, AddressOf DataChanged

        AddHandler txtPassword.EditValueChanged, AddressOf DataChanged
        AddHandler txtConfirmPassword.EditValueChanged, AddressOf DataChanged

        AddHandler dtpUserAccountExpires.EditValueChanged, AddressOf DataChanged

        AddHandler txtCloudWindowsUserName.EditValueChanged, AddressOf DataChanged
        AddHandler ckUseWindowsLogin.CheckedChanged, AddressOf DataChanged
        AddHandler ckDBA.CheckedChanged, AddressOf DataChanged

        AddHandler lupSecurityTemplate.EditValueChanged, AddressOf DataChanged
        AddHandler tvwSecurityProfile.AfterCheck, AddressOf DataChanged

        AddHandler txtPin.EditValueChanged, AddressOf DataChanged
        AddHandler txtMobile.EditValueChanged, AddressOf DataChanged
        AddHandler txtEmail.EditValueChanged, AddressOf DataChanged
        AddHandler ckDBA.CheckedChanged, AddressOf DataChanged
        AddHandler ckUseWindowsLogin.CheckedChanged, AddressOf DataChanged
        AddHandler cmdClearImage.Click, AddressOf DataChanged
        AddHandler cmdLoadImage.Click, AddressOf DataChanged

        AddHandler optStatus.EditValueChanged, AddressOf DataChanged

        AddHandler dtpInviteExpires.EditValueChanged, AddressOf DataChanged
        AddHandler dtpDisableOn.EditValueChanged, AddressOf DataChanged

    End Sub

    Private Sub DataChanged(sender As Object, e As EventArgs)
        ' if loading data set from record, no need to enable save button
        If Not blnLoading Then
            ' This is the same enable rule used in Load and in cmdClearImage_Click.
            cmdSave.Enabled = blnCanSave AndAlso iUID <> -1
        End If

    End Sub

    Public Sub LoadReportSecurityNodes(nodReportsParent As TreeNode)

        ' Clearing first means a repeated call rebuilds the list instead of duplicating it.
        nodReportsParent.Nodes.Clear()

        Using cmd As New SqlCommand("SELECT UID, NAME FROM REPORT_HEADER WHERE Availability = 'Reports' ORDER BY NAME", cnLocal)

            Try
                'Open the reader
                Using dtrReportSecurity As SqlDataReader = cmd.ExecuteReader()

                    ' Collect each child into the tree
                    While dtrReportSecurity.Read()

                        ' This iUID is a local variable, separate from the form's current-user
                        ' field.
                        Dim iUID As Integer = Convert.ToInt32(dtrReportSecurity("UID"))
                        Dim sName As String = dtrReportSecurity("NAME").ToString
                        ' new node for this child
                        Dim ndTemp As New TreeNode(sName)
                        ' The Tag marks the node as a report, for example UID 17 gives "RPT_17".
                        ndTemp.Tag = "RPT_" & iUID.ToString

                        ' ... and attach the node to the parent.
                        nodReportsParent.Nodes.Add(ndTemp)

                    End While
                End Using

            Catch ex As Exception
                ' On error, any nodes already added are kept.
                MsgBox("Error loading report security nodes: " & ex.Message)
            End Try

        End Using

    End Sub

    Public Sub LoadSecurityTemplates()

        ' A new table is created on each call. If the query fails, it stays with no columns, which
        ' the check below relies on.
        tblSecurityTemplates = New DataTable("SECURITY_TEMPLATES")
        Using cmd As New SqlCommand("SELECT * FROM [USER_SECURITY_TEMPLATES] ORDER BY QCODE", cnLocal)

            Try
                'Open the reader
                Using dtrData As SqlDataReader = cmd.ExecuteReader

                    tblSecurityTemplates.Load(dtrData)

                End Using
            Catch ex As Exception
                MsgBox("Error loading security templates: " & ex.Message)
            End Try

        End Using

        With lupSecurityTemplate.Properties
            .DataSource = tblSecurityTemplates
            .DisplayMember = "QCODE"
            .ValueMember = "UID"

            .PopulateColumns()

            ' Hiding columns by name needs a schema, so the two token columns are hidden only when
            ' the load produced columns.
            If tblSecurityTemplates.Columns.Count > 0 Then
                .Columns("SECURITY_TOKEN").Visible = False
                .Columns("TOKEN_SIGNATURE").Visible = False
            End If

            .BestFitMode = BestFitMode.BestFitResizePopup
        End With
        ' The user can search templates by code or by description.
        lupSecurityTemplate.SearchColumns = {"QCODE", "DESCRIPTION"}

    End Sub

    Private Sub tmrGo_Tick(eventSender As Object, eventArgs As EventArgs) Handles tmrGo.Tick

        ' The timer is disabled first, so the load runs once per enable.
        tmrGo.Enabled = False
        LoadUserTables()

    End Sub

    Public Sub LoadUserTables()

        'get table layout
        tblMasterUsers = New DataTable
        tblUserSecurity = New DataTable

        ' Only users that have a USER_SECURITY row are listed, read from the PHX_SHARED database.
        daUsers = New SqlDataAdapter("SELECT * FROM PHX_SHARED.DBO.[USERS] WHERE UID IN (SELECT USER_UID FROM USER_SECURITY) ORDER BY QCODE", cnLocal)
        ' AddWithKey brings key and column-size metadata, which the MaxLength settings below read.
        daUsers.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daUsers.Fill(tblMasterUsers)

        ' An explicit key lets Find look up users by UID. With AutoIncrement off, new rows must be
        ' given a UID.
        tblMasterUsers.PrimaryKey = New DataColumn() {tblMasterUsers.Columns("UID")}

        tblMasterUsers.Columns("UID").AutoIncrement = False
        ' The builder generates update, delete and insert commands from the single-table SELECT.
        ' They are fetched now so the adapter holds them.
        cmdBuilder = New SqlCommandBuilder(daUsers)

        daUsers.UpdateCommand = cmdBuilder.GetUpdateCommand()
        daUsers.DeleteCommand = cmdBuilder.GetDeleteCommand()
        daUsers.InsertCommand = cmdBuilder.GetInsertCommand()

        ' get security table
        daSecurity = New SqlDataAdapter("SELECT * FROM USER_SECURITY", cnLocal)
        daSecurity.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daSecurity.Fill(tblUserSecurity)
        tblUserSecurity.PrimaryKey = New DataColumn() {tblUserSecurity.Columns("USER_UID")}

        cmdBuilderSecurity = New SqlCommandBuilder(daSecurity)
        ' With OverwriteChanges, the generated UPDATE and DELETE find rows by primary key only, so
        ' rows changed by others since Fill are overwritten without a concurrency error.
        cmdBuilderSecurity.ConflictOption = ConflictOption.OverwriteChanges

        daSecurity.UpdateCommand = cmdBuilderSecurity.GetUpdateCommand()
        daSecurity.DeleteCommand = cmdBuilderSecurity.GetDeleteCommand()
        daSecurity.InsertCommand = cmdBuilderSecurity.GetInsertCommand()

        ' Input is limited to the database column sizes taken from the filled schema.
        txtFirstName.Properties.MaxLength = tblMasterUsers.Columns("FIRST_NAME").MaxLength
        txtFullName.Properties.MaxLength = tblMasterUsers.Columns(conDescField).MaxLength
        txtLastName.Properties.MaxLength = tblMasterUsers.Columns("LAST_NAME").MaxLength
        txtMiddleName.Properties.MaxLength = tblMasterUsers.Columns("MIDDLE_INITIAL").MaxLength

        lupQCODE.Properties.DataSource = tblMasterUsers

        With lupQCODE.Properties
            .MaxLength = tblMasterUsers.Columns("QCODE").MaxLength
            .DataSource = tblMasterUsers
            .DisplayMember = "QCODE"
            .ValueMember = "UID"

            .PopulateColumns()

            ' Credential, contact and image columns are kept out of the lookup dropdown.
            .Columns("SECURITY_PIN").Visible = False
            .Columns("DEFAULT_IMPORT_PATH").Visible = False
            .Columns("INITIALS").Visible = False
            .Columns("USER_PIC").Visible = False
            .Columns("EMAIL").Visible = False
            .Columns("MOBILE").Visible = False
            .Columns("USE_WINDOWS_LOGIN").Visible = False
            .Columns("TAMPER_HASH").Visible = False
            .Columns("PASSWORD_HASH").Visible = False

            .BestFitMode = BestFitMode.BestFitResizePopup
        End With


        ' The editor shows a record when at least one user exists, otherwise it shows a blank
        ' form.
        If tblMasterUsers.Rows.Count > 0 Then
            FillFields()
        Else
            ClearFields()
        End If

    End Sub

    Private Sub ClearFields()

        ' blnLoading keeps DataChanged from enabling Save while every control is reset.
        blnLoading = True
        ' -1 marks no current record, which Delete and the Save enable rule both test.
        iUID = -1
        lupQCODE.EditValue = -1
        txtFullName.Text = ""
        txtConfirmPassword.Text = ""
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtMiddleName.Text = ""
        txtPin.Text = ""
        txtEmail.Text = ""
        txtMobile.Text = ""
        txtPassword.Text = ""
        lupSecurityTemplate.EditValue = ""
        sPW = ""
        picUserImage.Image = Nothing
        txtCloudWindowsUserName.Text = ""
        ckUseWindowsLogin.Checked = False
        ckDBA.Checked = False

        ' Uncheck all treeview nodes
        For Each nodRoot As TreeNode In tvwSecurityProfile.Nodes
            ' Unchecking fires AfterCheck, which blnLoading makes harmless.
            TreeviewUnCheckAllRecursive(nodRoot)
        Next

        ' Reset the general group
        With lcgGeneral
            .Text = "General Information"
            .AppearanceGroup.ForeColor = Color.Black
            .Enabled = True
        End With
        'advanced....
        optStatus.EditValue = 4
        txtInitialQCode.EditValue = ""
        txtInvitedBy.EditValue = ""
        dtpFirstLogin.EditValue = ""
        dtpInvitedOn.EditValue = ""
        dtpInviteExpires.EditValue = ""
        dtpLastLogin.EditValue = ""
        dtpUserAccountExpires.EditValue = ""
        dtpDisableOn.EditValue = ""


        ' A cleared form defaults to requiring a password change.
        ckUserMustChangePW.Checked = True

        ' From here on, edits enable Save again.
        blnLoading = False

    End Sub

End Class
