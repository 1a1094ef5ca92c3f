' Manages a list of saved SQL Server connections (nickname, server, user, password and a selected
' flag) kept in an encrypted phx.cfg file in the local data folder. On load the file is decrypted
' into an in-memory DataTable bound to a grid, while SQL Server instances on the network are
' enumerated on a background task to fill the server combo. A split panel shows either the list or
' an entry panel; OK tests the typed credentials and, only if they connect, writes them into the
' table and makes that row the only selected one. The table reaches disk only when Save Changes,
' or the closing prompt, writes the whole table back encrypted, and a save through the button sets
' gloLookupResult to "TRYAGAIN" and closes with OK. iEditingRow holds the grid row handle being
' edited (-1 for a new row), and blnLoading stops the edit-change handlers from reacting while
' code fills the fields.
Imports System.ComponentModel
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Base
Imports Newtonsoft.Json

Public Class frmDatabaseOptions

    ''' <summary>
    ''' Connections read from phx.cfg; as the grid's data source it takes in grid edits and deletes,
    ''' and it is the only data CreatePhxConfigFile writes back.
    ''' </summary>
    Private tblSQLInstances As DataTable

    ''' <summary>
    ''' Escape acts as Cancel; F2 acts as OK only while OK is enabled, so the shortcut can't skip
    ''' the check that all four fields are filled.
    ''' </summary>
    Private Sub frmDatabaseOptions_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                cmdCancel_Click(sender, e)
            Case Keys.F2
                If cmdOK.Enabled = True Then cmdOK_Click(sender, e)
        End Select
    End Sub

    Private Sub frmDatabaseOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared so the caller sees an empty result unless a save through the Save Changes button
        ' later sets it to "TRYAGAIN".
        gloLookupResult = ""

        LoadConfigFile()

        ' With no saved connections the grid panel (Panel1) is collapsed so the user starts on a
        ' new entry; otherwise the entry panel is collapsed and the list shows.
        If tblSQLInstances.Rows.Count = 0 Then
            iEditingRow = -1
            splitMain.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel1
            splitMain.Collapsed = True
        Else
            splitMain.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
            splitMain.Collapsed = True
        End If

        lblInstances.Text = "Searching for instances..."
        cboInstances.Properties.Items.Clear()

        ' An Async Sub that is not awaited, so Load returns at once and the combo stays empty
        ' until enumeration finishes and PopulateInstancesCombo runs.
        LoadInstancesAsync()

    End Sub

    ''' <summary>
    ''' Column 0 of the enumerator table is the host and column 1 the instance name; a blank
    ''' instance yields just the host, e.g. "SRV1", otherwise "SRV1\SQLEXPRESS".
    ''' </summary>
    Private Sub PopulateInstancesCombo()

        cboInstances.Properties.Items.Clear()

        ' Nothing here means enumeration failed, and the label keeps the failure text set in
        ' LoadInstancesAsync.
        If dtInstancesCache IsNot Nothing Then

            For xx As Integer = 0 To dtInstancesCache.Rows.Count - 1
                If Convert.ToString(dtInstancesCache.Rows(xx)(1)) = "" Then
                    cboInstances.Properties.Items.Add(Convert.ToString(dtInstancesCache.Rows(xx)(0)))
                Else
                    cboInstances.Properties.Items.Add(dtInstancesCache.Rows(xx)(0) & "\" & dtInstancesCache.Rows(xx)(1))
                End If
            Next

            lblInstances.Text = "Select an instance..."
            If cboInstances.Properties.Items.Count = 0 Then lblInstances.Text = "No instances found"

        End If

    End Sub

    Private Sub frmDatabaseOptions_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Owner = frmMain2
        Me.CenterToParent()
    End Sub

    Private Sub LoadConfigFile()
        Dim strFile As String = ""

        Dim strArray() As String
        Dim strValuesArray() As String
        Dim drNew As DataRow

        Dim oStreamReader As StreamReader
        Dim strContents As String

        Dim xx As Integer

        strFile = ""
        ' Rebuilt from scratch on each call, so any unsaved changes in an earlier table are
        ' dropped.
        tblSQLInstances = New DataTable("SQL_INSTANCES")

        With tblSQLInstances.Columns
            .Add("SELECTED", GetType(Boolean))
            .Add("NICKNAME", GetType(String))
            .Add("SERVER", GetType(String))
            .Add("USER", GetType(String))
            .Add("PASSWORD", GetType(String))
        End With

        ' A missing file leaves the table empty, which Load treats as the first-run case.
        If File.Exists(modNotepad.EndingSlash(gloLocalDataFolder) & "phx.cfg") Then
            oStreamReader = File.OpenText(modNotepad.EndingSlash(gloLocalDataFolder) & "phx.cfg")
            strContents = oStreamReader.ReadToEnd()
            oStreamReader.Close()

            ' The decrypted text holds one connection per CRLF-separated line, with fields split
            ' by character code 30 in the order SELECTED, NICKNAME, SERVER, USER, PASSWORD,
            ' matching what CreatePhxConfigFile writes.
            strFile = AES_Decrypt(strContents, gloAESPassword)
            strArray = Split(strFile, vbCrLf)
            For xx = 0 To UBound(strArray)
                strValuesArray = Split(strArray(xx), Chr(30))
                ' Lines that don't split into exactly five fields, such as a blank line, are
                ' skipped rather than added as partial rows.
                If strValuesArray.Length = 5 Then
                    drNew = tblSQLInstances.NewRow
                    ' Anything Boolean.TryParse rejects, e.g. "yes", becomes False instead of
                    ' failing on assignment to the Boolean column; "True" or "false" pass through.
                    If IsValidBoolean(strValuesArray(0)) Then
                        drNew.Item("SELECTED") = strValuesArray(0)
                    Else
                        drNew.Item("SELECTED") = False
                    End If
                    drNew.Item("NICKNAME") = strValuesArray(1)
                    drNew.Item("SERVER") = strValuesArray(2)
                    drNew.Item("USER") = strValuesArray(3)
                    drNew.Item("PASSWORD") = strValuesArray(4)
                    tblSQLInstances.Rows.Add(drNew)
                End If
            Next
        End If

        ' PopulateColumns builds the grid columns from the table; the password is hidden and only
        ' SELECTED stays editable, so the other fields change only through the entry panel.
        gridSQLInstances.DataSource = tblSQLInstances
        viewSQLInstances.PopulateColumns()
        viewSQLInstances.Columns("PASSWORD").Visible = False
        viewSQLInstances.Columns("NICKNAME").OptionsColumn.AllowEdit = False
        viewSQLInstances.Columns("SERVER").OptionsColumn.AllowEdit = False
        viewSQLInstances.Columns("USER").OptionsColumn.AllowEdit = False

    End Sub

    ''' <summary>
    ''' Nothing and DBNull are rejected before ToString is called; otherwise the result is whether
    ''' Boolean.TryParse accepts the text, and the parsed value is discarded.
    ''' </summary>
    Private Function IsValidBoolean(ByVal oValue As Object) As Boolean
        Dim blnConversion As Boolean
        If oValue Is Nothing Then Return False
        If oValue Is DBNull.Value Then Return False
        Return Boolean.TryParse(oValue.ToString, blnConversion)
    End Function

    ''' <summary>
    ''' Tests whatever is currently typed without storing anything.
    ''' </summary>
    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        If Check_database_Connection(cboInstances.EditValue,
                                     txtSQLUser.EditValue,
                                     txtSQLPassword.EditValue) = True Then
            MsgBox("Connection Succeeded")
        End If
    End Sub

    ''' <summary>
    ''' Builds a SQL authentication connection string, opens the connection and disposes it at once;
    ''' True means Open succeeded. The failure message is shown here, so callers only act on False.
    ''' </summary>
    Private Function Check_database_Connection(ByVal srvname As String,
                                               ByVal login As String,
                                               ByVal password As String) As Boolean
        Dim connectionStringBuilder = New SqlConnectionStringBuilder()

        connectionStringBuilder.DataSource = srvname
        connectionStringBuilder.UserID = login
        connectionStringBuilder.Password = password
        ' Using master lets the test check server and login without depending on any other
        ' database on that server.
        connectionStringBuilder.InitialCatalog = "Master"

        Dim conn As New SqlConnection(connectionStringBuilder.ConnectionString)

        Try
            conn.Open()
        Catch ex As Exception
            MsgBox(ex.Message, , "Connection Failed")
            Return False
        Finally
            ' Runs on both paths, including after Return False, so no connection stays open.
            conn.Dispose()
        End Try
        Return True
    End Function

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Each missing field stops OK with its own message, checked in the order server, password,
        ' user.
        If cboInstances.EditValue = "" Then
            MsgBox("You must specify a SQL server to continue")
            Exit Sub
        End If

        If txtSQLPassword.Text = "" Then
            MsgBox("You must specify a password to continue")
            Exit Sub
        End If

        If txtSQLUser.Text = "" Then
            MsgBox("You must specify a user to continue")
            Exit Sub
        End If

        ' Only credentials that actually connect are stored; on failure the user sees the
        ' exception text from Check_database_Connection followed by this message.
        If Check_database_Connection(cboInstances.EditValue,
                                     txtSQLUser.Text,
                                     txtSQLPassword.Text) = False Then
            MsgBox("The Credentials you specified did not work. Please check the information and try again.")
            Exit Sub
        End If
        ' After storing, OK is disabled until a field changes, Save Changes is enabled because the
        ' table now differs from the file, and the entry panel collapses back to the list.
        SaveFields()
        cmdOK.Enabled = False
        cmdSaveChanges.Enabled = True
        splitMain.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        splitMain.Collapsed = True

    End Sub

    ''' <summary>
    ''' Only hides the entry panel; the table is untouched and the typed values stay in the fields.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        splitMain.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        splitMain.Collapsed = True
    End Sub

    ''' <summary>
    ''' Joins every row in table order as five fields separated by character code 30, e.g. True,
    ''' Prod, SRV1, sa and the password, with CRLF between rows, encrypts the whole text with
    ''' gloAESPassword and replaces phx.cfg.
    ''' </summary>
    Private Sub CreatePhxConfigFile()
        Dim strBuilder As String = ""
        Dim strEncryptedBlock As String = ""
        Dim strDestination As String = ""

        strBuilder = ""

        strEncryptedBlock = ""
        For Each dr As DataRow In tblSQLInstances.Rows
            ' The first row gets no leading CRLF, so splitting on load yields no empty first line.
            If strBuilder = "" Then
                strBuilder = dr.Item("SELECTED") & Chr(30) &
                             dr.Item("NICKNAME") & Chr(30) &
                             dr.Item("SERVER") & Chr(30) &
                             dr.Item("USER") & Chr(30) &
                             dr.Item("PASSWORD")
            Else
                strBuilder = strBuilder & vbCrLf & dr.Item("SELECTED") & Chr(30) &
                             dr.Item("NICKNAME") & Chr(30) &
                             dr.Item("SERVER") & Chr(30) &
                             dr.Item("USER") & Chr(30) &
                             dr.Item("PASSWORD")
            End If
        Next


        strEncryptedBlock = AES_Encrypt(strBuilder, gloAESPassword)

        strDestination = modNotepad.EndingSlash(gloLocalDataFolder) & "phx.cfg"
        ' Creates the data folder and a SELRABEX\Phoenix folder beneath it; the file itself is
        ' written straight into the data folder.
        If Not Directory.Exists(modNotepad.EndingSlash(gloLocalDataFolder)) Then Directory.CreateDirectory(modNotepad.EndingSlash(gloLocalDataFolder))
        If Not Directory.Exists(modNotepad.EndingSlash(gloLocalDataFolder) & "SELRABEX") Then Directory.CreateDirectory(modNotepad.EndingSlash(gloLocalDataFolder) & "SELRABEX")
        If Not Directory.Exists(modNotepad.EndingSlash(gloLocalDataFolder) & "SELRABEX\Phoenix\") Then Directory.CreateDirectory(modNotepad.EndingSlash(gloLocalDataFolder) & "SELRABEX\Phoenix\")

        ' Any earlier file is removed first, so the new encrypted block fully replaces it.
        If File.Exists(strDestination) Then
            File.Delete(strDestination)
        End If

        Dim fs As FileStream = New FileStream(strDestination, FileMode.Create, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs)
        sw.WriteLine(strEncryptedBlock)
        sw.Close()


    End Sub

    ''' <summary>
    ''' -1 makes SaveFields append a new row instead of overwriting the focused one.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        ClearFields()
        iEditingRow = -1
        splitMain.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        splitMain.Collapsed = False
        txtConnectionNickname.Focus()
    End Sub

    ''' <summary>
    ''' blnLoading keeps the EditValueChanged handlers from recomputing OK or copying the server
    ''' into the nickname while defaults are set; the user defaults to "sa".
    ''' </summary>
    Private Sub ClearFields()
        blnLoading = True

        txtConnectionNickname.EditValue = ""
        cboInstances.EditValue = ""
        txtSQLPassword.EditValue = ""
        txtSQLUser.EditValue = "sa"
        blnLoading = False
    End Sub

    ''' <summary>
    ''' iEditingRow is a grid row handle, so the row is fetched through the view, not by table
    ''' index; Convert.ToString turns DBNull into "", and OK is disabled since the fields now match
    ''' what is stored.
    ''' </summary>
    Private Sub FillFields()
        Dim dr As DataRow
        If iEditingRow > -1 Then
            blnLoading = True
            dr = viewSQLInstances.GetDataRow(iEditingRow)
            txtConnectionNickname.EditValue = Convert.ToString(dr("NICKNAME"))
            cboInstances.EditValue = Convert.ToString(dr("SERVER"))
            txtSQLPassword.EditValue = Convert.ToString(dr("PASSWORD"))
            txtSQLUser.EditValue = Convert.ToString(dr("USER"))
            blnLoading = False
            cmdOK.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Existing rows are updated in place; a new row is added to the table only after all its
    ''' fields are set.
    ''' </summary>
    Private Sub SaveFields()
        Dim dr As DataRow

        If iEditingRow = -1 Then
            dr = tblSQLInstances.NewRow
        Else
            dr = viewSQLInstances.GetDataRow(iEditingRow)
        End If

        ' Must run before SELECTED is set on dr: an existing row is itself among the cleared rows,
        ' so the reverse order would leave nothing selected.
        UncheckDefaultOnAllRows()
        dr.Item("SELECTED") = True
        dr.Item("NICKNAME") = txtConnectionNickname.EditValue
        dr.Item("SERVER") = cboInstances.EditValue
        dr.Item("PASSWORD") = txtSQLPassword.EditValue
        dr.Item("USER") = txtSQLUser.EditValue


        If iEditingRow = -1 Then
            tblSQLInstances.Rows.Add(dr)
        End If


    End Sub

    Private Sub UncheckDefaultOnAllRows()
        For Each dr As DataRow In tblSQLInstances.Rows
            dr.Item("SELECTED") = False
        Next
    End Sub

    ''' <summary>
    ''' Same path as a double-click: loads the focused row into the entry panel and shows it.
    ''' </summary>
    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        If viewSQLInstances.SelectedRowsCount > 0 Then
            iEditingRow = viewSQLInstances.FocusedRowHandle
            ClearFields()
            FillFields()
            splitMain.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
            splitMain.Collapsed = False
            txtConnectionNickname.Focus()
        End If

    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        ' Deletion needs more than one row, so the list can't be emptied from here; the prompt
        ' defaults to Cancel and only Yes deletes. Deleting through the view removes the bound
        ' table row, which reaches disk only on save.
        If viewSQLInstances.SelectedRowsCount > 0 And tblSQLInstances.Rows.Count > 1 Then
            If MsgBox("Are you sure you want to delete the following connection: " & viewSQLInstances.GetFocusedRowCellValue("NICKNAME") & "?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Confirm Delete") = MsgBoxResult.Yes Then
                viewSQLInstances.DeleteRow(viewSQLInstances.FocusedRowHandle)
                cmdSaveChanges.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' SaveConnectionChangesFromTable disables Save Changes only after a successful write, so a
    ''' still-enabled button means a check failed and the form stays open; Close then finds the
    ''' button disabled and skips the closing prompt.
    ''' </summary>
    Private Sub cmdSaveChanges_Click(sender As Object, e As EventArgs) Handles cmdSaveChanges.Click
        SaveConnectionChangesFromTable()
        If cmdSaveChanges.Enabled = False Then
            gloLookupResult = "TRYAGAIN"
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Needs at least one row and at least one selected row; a failed check shows a message and
    ''' leaves Save Changes enabled, which callers read as failure.
    ''' </summary>
    Private Sub SaveConnectionChangesFromTable()
        If tblSQLInstances.Rows.Count = 0 Then
            MsgBox("You have no connections created. You must have at least one connection to save these changes!")
            Exit Sub
        End If
        Dim blnConnectionsSelected As Boolean = False
        For Each dr As DataRow In tblSQLInstances.Rows
            If dr.Item("SELECTED") = True Then
                blnConnectionsSelected = True
            End If
        Next
        If blnConnectionsSelected = False Then
            MsgBox("You have no selected connections. You must have at least one connection selected!")
            Exit Sub
        End If

        CreatePhxConfigFile()
        cmdSaveChanges.Enabled = False
    End Sub


    ''' <summary>
    ''' Same as the Edit button.
    ''' </summary>
    Private Sub gridSQLInstances_DoubleClick(sender As Object, e As EventArgs) Handles gridSQLInstances.DoubleClick
        If viewSQLInstances.SelectedRowsCount > 0 Then
            iEditingRow = viewSQLInstances.FocusedRowHandle
            ClearFields()
            FillFields()
            splitMain.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
            splitMain.Collapsed = False
            txtConnectionNickname.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The four EditValueChanged handlers recompute OK only for user edits, not while blnLoading is
    ''' set.
    ''' </summary>
    Private Sub txtConnectionNickname_EditValueChanged(sender As Object, e As EventArgs) Handles txtConnectionNickname.EditValueChanged
        If blnLoading = False Then
            cmdOK.Enabled = CheckToEnableOK()
        End If
    End Sub

    Private Sub cboInstances_EditValueChanged(sender As Object, e As EventArgs) Handles cboInstances.EditValueChanged
        If blnLoading = False Then
            cmdOK.Enabled = CheckToEnableOK()
            ' With an empty nickname, picking a server copies its text, e.g. "SRV1\SQLEXPRESS",
            ' into the nickname; that change fires the nickname handler, which checks OK again.
            If txtConnectionNickname.EditValue = "" Then
                txtConnectionNickname.EditValue = cboInstances.EditValue
            End If
        End If
    End Sub

    Private Sub txtSQLUser_EditValueChanged(sender As Object, e As EventArgs) Handles txtSQLUser.EditValueChanged
        If blnLoading = False Then
            cmdOK.Enabled = CheckToEnableOK()
        End If
    End Sub

    Private Sub txtSQLPassword_EditValueChanged(sender As Object, e As EventArgs) Handles txtSQLPassword.EditValueChanged
        If blnLoading = False Then
            cmdOK.Enabled = CheckToEnableOK()
        End If
    End Sub

    ''' <summary>
    ''' Returns False at the first empty field; True only when nickname, server, password and user
    ''' are all filled.
    ''' </summary>
    Private Function CheckToEnableOK() As Boolean
        CheckToEnableOK = False
        If txtConnectionNickname.EditValue = "" Then Exit Function
        If cboInstances.EditValue = "" Then Exit Function
        If txtSQLPassword.EditValue = "" Then Exit Function
        If txtSQLUser.EditValue = "" Then Exit Function
        CheckToEnableOK = True
    End Function

    ''' <summary>
    ''' Checking SELECTED on one row clears it on every other row, so at most one stays selected;
    ''' only a checked value triggers this. BeginUpdate and EndUpdate batch the grid refresh, and
    ''' Finally keeps the grid from staying frozen if the loop throws.
    ''' </summary>
    Private Sub viewSQLInstances_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewSQLInstances.CellValueChanged
        Dim drGridRow As DataRow : Dim drLoopRow As DataRow
        If e.Column.FieldName = "SELECTED" Then
            If CBool(e.Value) Then
                viewSQLInstances.BeginUpdate()
                Try
                    drGridRow = viewSQLInstances.GetDataRow(e.RowHandle)
                    For Each drLoopRow In tblSQLInstances.Rows
                        If drLoopRow IsNot drGridRow AndAlso
                                drLoopRow("SELECTED") IsNot DBNull.Value Then
                            If CBool(drLoopRow("SELECTED")) Then
                                drLoopRow("SELECTED") = False
                            End If
                        End If
                    Next
                Finally
                    viewSQLInstances.EndUpdate()
                End Try
                cmdSaveChanges.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies only while the entry panel is open with OK enabled, i.e. valid edits not yet stored.
    ''' Yes runs OK and blocks the move if OK stays enabled (a check or the connection failed);
    ''' Cancel blocks; No allows the move.
    ''' </summary>
    Private Sub viewSQLInstances_BeforeLeaveRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowAllowEventArgs) Handles viewSQLInstances.BeforeLeaveRow
        Select Case splitMain.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2 And splitMain.Collapsed = False And cmdOK.Enabled = True
            Case True
                Select Case MsgBox("You have unsaved changes to the '" & txtConnectionNickname.EditValue & "' connection. Would you like to save these changes first?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Save Changes Before Moving Records?")
                    Case MsgBoxResult.Yes
                        cmdOK_Click(sender, e)
                        If cmdOK.Enabled = True Then e.Allow = False
                    Case MsgBoxResult.Cancel
                        e.Allow = False
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Each selection change reloads the entry panel from the focused row, replacing any unsaved
    ''' text in it.
    ''' </summary>
    Private Sub viewSQLInstances_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles viewSQLInstances.SelectionChanged
        iEditingRow = viewSQLInstances.FocusedRowHandle
        ClearFields()
        FillFields()
    End Sub

    ''' <summary>
    ''' While Save Changes is enabled: Yes saves and cancels the close if the save failed, Cancel
    ''' keeps the form open, and No closes without writing the file.
    ''' </summary>
    Private Sub frmDatabaseOptions_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If cmdSaveChanges.Enabled = True Then
            Select Case MsgBox("You have unsaved changes to your connections. Would you like to save them before you leave?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Save Changes?")
                Case MsgBoxResult.Yes
                    SaveConnectionChangesFromTable()
                    If cmdSaveChanges.Enabled = True Then
                        e.Cancel = True
                    End If
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Set by LoadInstancesAsync; Nothing before enumeration finishes or after it fails.
    ''' </summary>
    Private dtInstancesCache As DataTable
    ''' <summary>
    ''' Grid row handle being edited in the entry panel; -1 means a new connection.
    ''' </summary>
    Private iEditingRow As Integer = -1
    ''' <summary>
    ''' True while code fills the entry fields, so change handlers ignore those updates.
    ''' </summary>
    Private blnLoading As Boolean = False

    ''' <summary>
    ''' Enumeration runs on a thread-pool task so the form stays responsive; after Await the code
    ''' resumes on the UI thread, so it can update the label and combo.
    ''' </summary>
    Private Async Sub LoadInstancesAsync()
        Try
            dtInstancesCache = Await Task.Run(Function() SqlDataSourceEnumerator.Instance.GetDataSources())
        Catch ex As Exception
            dtInstancesCache = Nothing
            lblInstances.Text = "Unable to search for instances"
        End Try
        PopulateInstancesCombo()
    End Sub

End Class
