' Drives the task-selection half of the transmit form: on load it fills the EDI connection, user
' and task-group pickers, then builds a filtered task list from TASKS. Picking a task saves it as
' the user's last task, runs that task's stored SQL (narrowed to any billing numbers passed to the
' constructor) and shows the rows in a grid, attaching EDI connection and form columns looked up
' by BILLING. Picking an EDI connection copies its address, credentials, port, type and paths into
' the connection fields and re-checks whether Connect may be enabled. Several lists are kept
' index-aligned with combo items, so row N of a table, entry N of a UID list and item N of a combo
' all describe the same record.
Imports Microsoft.Win32
Imports Rebex
Imports Rebex.Net

Partial Public Class frmTransmit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Comma-separated billing numbers from the caller; each may be wrapped in single quotes with
    ''' doubled inner quotes, which ShowTaskResults strips before binding.
    ''' </summary>
    Dim sBillNumbersPassedIn As String = ""

    ''' <summary>
    ''' UID of the signed-in user, found in LoadUsers by matching QCODE against
    ''' frmMain2.lblCurrentUser; stays -1 when no user row matches, and that -1 is then written as
    ''' OPENED_BY.
    ''' </summary>
    Dim iCurrentUserUID As Integer = -1

    'Need to prepare the SFTP / FTP Client Objects
    Dim sftpClient As New Sftp
    Dim ftpClient As New Ftp

    ''' <summary>
    ''' Only stores the arguments; nothing is queried until the Load event, where AutoSelectTask
    ''' prefers iTaskUID and ShowTaskResults applies the billing numbers.
    ''' </summary>
    Public Sub New(Optional ByVal sBillingNumbersPassedIn As String = "", Optional ByVal iTaskUID As Integer = -1, Optional frmCalling As Form = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        frmPassedIn = frmCalling
        sBillNumbersPassedIn = sBillingNumbersPassedIn
        iPassedInTaskUID = iTaskUID

    End Sub


    ''' <summary>
    ''' Order matters: RefreshTasks reads the assigned-to, type and group combos and lstUserUIDs, so
    ''' the three loaders must fill them first.
    ''' </summary>
    Private Sub frmTransmit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadEDIConnections()

        LoadUsers()
        LoadTaskGroup()

        RefreshTasks()

    End Sub

    Private Sub LoadEDIConnections()

        ' The RIGHT OUTER JOIN to FILE_TYPES keeps every file type even with no EDI_DETAIL row;
        ' such rows have null connection fields and a null CX_NAME, so their combo text is just "
        ' - " plus the file type.
        Dim sSQL As String = "SELECT EDI_HEADER.QCODE, EDI_HEADER.CX_NAME, FILE_TYPES.DESCRIPTION AS FILETYPE, EDI_DETAIL.* FROM EDI_DETAIL INNER JOIN EDI_HEADER "
        sSQL &= "ON EDI_DETAIL.EDI_UID = EDI_HEADER.UID RIGHT OUTER JOIN PHX_SHARED.dbo.FILE_TYPES ON EDI_DETAIL.FILE_TYPE = FILE_TYPES.QCODE"
        tblFTPConnectionInfo = New DataTable("EDI_DETAIL")
        cboEDIConnection.Properties.Items.Clear()

        'EDI_DETAIL: UID, EDI_UID, FILE_TYPE, COMM_METHOD, ADDRESS, ADDRESS2, FORMAT, USER_NAME, PASSWORD, KEY_FILE, KEY_ALGORITHM, PORT
        '---------------- ONATTACH, DOWNLOAD_PATH, UPLOAD_PATH, HOTF, DIRF, SHRF, DESTF, DIRF_PCLOSE

        Using cmdFTPConnection As New SqlClient.SqlCommand(sSQL, cnLocal)

            ' On a query failure the message is shown and the table stays empty, leaving the combo
            ' with no items.
            Try

                Using drFTPConnection As SqlClient.SqlDataReader = cmdFTPConnection.ExecuteReader
                    tblFTPConnectionInfo.Load(drFTPConnection)
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using

        If tblFTPConnectionInfo.Rows.Count > 0 Then
            ' Items are added in row order, so cboEDIConnection.SelectedIndex doubles as the row
            ' index into tblFTPConnectionInfo in cboEDIConnection_SelectedIndexChanged.
            For i = 0 To tblFTPConnectionInfo.Rows.Count - 1
                cboEDIConnection.Properties.Items.Add(tblFTPConnectionInfo.Rows(i).Item("CX_NAME").ToString & " - " & tblFTPConnectionInfo.Rows(i).Item("FILETYPE").ToString)
            Next
        End If

    End Sub

    Private Sub LoadUsers()

        cboShowTasksAssignedTo.Properties.Items.Clear()
        cboShowTasksAssignedTo.Properties.Items.Add("All")

        lstUserUIDs = New List(Of Integer)
        ' The -1 pairs with the "All" item so lstUserUIDs(i) is the UID of combo item i;
        ' RefreshTasks relies on that alignment.
        lstUserUIDs.Add(-1)

        ' Only users with a USER_SECURITY row are listed, sorted by QCODE.
        Using cmdUsers As New SqlClient.SqlCommand("SELECT UID, QCODE, FULL_NAME FROM PHX_SHARED.DBO.USERS WHERE UID IN (SELECT USER_UID FROM USER_SECURITY) ORDER BY QCODE", cnLocal)

            Try

                Using drUsers As SqlClient.SqlDataReader = cmdUsers.ExecuteReader
                    Do While drUsers.Read

                        lstUserUIDs.Add(drUsers.Item(0))
                        cboShowTasksAssignedTo.Properties.Items.Add(drUsers.Item(1).ToString & " - " & drUsers.Item(2).ToString)
                        ' If several rows share the current QCODE, the last one read wins.
                        If frmMain2.lblCurrentUser.Text = drUsers.Item(1).ToString Then iCurrentUserUID = drUsers.Item(0)

                    Loop
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using

    End Sub

    Private Sub LoadTaskGroup()

        cboShowTaskGroup.Properties.Items.Clear()
        ' Index 0 is always "All", which RefreshTasks treats as no group filter.
        cboShowTaskGroup.Properties.Items.Add("All")

        ' Blank group names are excluded so no empty entry appears after "All".
        Using cmdGroups As New SqlClient.SqlCommand("SELECT DISTINCT(TASK_GROUP) FROM TASKS WHERE TASK_GROUP <> '' ORDER BY TASK_GROUP", cnLocal)

            Try

                Using drGroups As SqlClient.SqlDataReader = cmdGroups.ExecuteReader
                    Do While drGroups.Read
                        cboShowTaskGroup.Properties.Items.Add(drGroups.Item(0).ToString)
                    Loop
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using

    End Sub

    Private Sub RefreshTasks()

        Dim sSQL As String = ""
        If cboShowTasksAssignedTo.SelectedIndex > -1 Then

            sSQL = "SELECT * FROM TASKS"

            If cboShowTasksAssignedTo.SelectedIndex > 0 Then
                ' Tasks with ASSIGNED_TO=-1 appear for every chosen user. The UID comes from
                ' lstUserUIDs, an integer list, not from user text.
                sSQL &= " WHERE (ASSIGNED_TO=" & lstUserUIDs(cboShowTasksAssignedTo.SelectedIndex) & " OR ASSIGNED_TO=-1)"
                If cboShowTasksOfType.SelectedIndex > 0 Then
                    ' Type index 0 adds no filter; indexes 1 to 3 map to fixed TASK_TYPE values,
                    ' and any higher index is ignored.
                    Select Case cboShowTasksOfType.SelectedIndex
                        Case 1
                            sSQL &= " AND TASK_TYPE='Claims'"
                        Case 2
                            sSQL &= " AND TASK_TYPE='Statements'"
                        Case 3
                            sSQL &= " AND TASK_TYPE='Checks'"
                    End Select
                End If
            Else
                ' With "All" users no WHERE exists yet, so the type filter must open one itself.
                If cboShowTasksOfType.SelectedIndex > 0 Then
                    Select Case cboShowTasksOfType.SelectedIndex
                        Case 1
                            sSQL &= " WHERE TASK_TYPE='Claims'"
                        Case 2
                            sSQL &= " WHERE TASK_TYPE='Statements'"
                        Case 3
                            sSQL &= " WHERE TASK_TYPE='Checks'"
                    End Select
                End If
            End If

            If cboShowTaskGroup.SelectedIndex > 0 Then
                ' The group clause checks for an existing WHERE to decide between AND and WHERE,
                ' since either earlier branch may or may not have added one.
                If sSQL.Contains(" WHERE ") Then
                    sSQL &= " AND (TASK_GROUP=@GRP)"
                Else
                    sSQL &= " WHERE (TASK_GROUP=@GRP)"
                End If
            End If

            tblTasks = New DataTable("TASKS")
            Using cmdTask As New SqlClient.SqlCommand(sSQL, cnLocal)

                ' The group name is bound as a parameter rather than concatenated into the SQL.
                If sSQL.Contains("@GRP") Then cmdTask.Parameters.AddWithValue("@GRP", cboShowTaskGroup.EditValue)

                Try

                    Using drTask As SqlClient.SqlDataReader = cmdTask.ExecuteReader
                        tblTasks.Load(drTask)
                    End Using

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End Using

            ' tblTasks rows, lstTaskUIDs and cboTask items are rebuilt together in the same order;
            ' ShowTaskResults indexes tblTasks by cboTask.SelectedIndex and needs that alignment.
            cboTask.Properties.Items.Clear()
            lstTaskUIDs = New List(Of Integer)
            Dim x As DataRow
            For Each x In tblTasks.Rows
                lstTaskUIDs.Add(x.Item("UID"))
                cboTask.Properties.Items.Add(Convert.ToString(x.Item("DESCRIPTION")))
            Next

            ' Choosing a task here may raise cboTask_SelectedIndexChanged, which saves the setting
            ' and loads results.
            AutoSelectTask()

        End If

    End Sub

    ''' <summary>
    ''' Picks the task in priority order: the UID from the constructor if it is in the filtered
    ''' list, else the user's saved LAST_TASK if listed, else the first item; with an empty list
    ''' nothing is selected.
    ''' </summary>
    Private Sub AutoSelectTask()

        If iPassedInTaskUID > -1 And lstTaskUIDs.Contains(iPassedInTaskUID) Then
            cboTask.SelectedIndex = lstTaskUIDs.IndexOf(iPassedInTaskUID)

        Else

            Dim iLastTaskUID As Integer = -1
            Using cmdLastTask As New SqlClient.SqlCommand("SELECT INT_VALUE FROM USER_SETTINGS WHERE AREA='TRANSMIT' AND SELECTION='LAST_TASK' AND USER_CODE=@USER", cnLocal)

                cmdLastTask.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)

                Try

                    Using drLastTask As SqlClient.SqlDataReader = cmdLastTask.ExecuteReader
                        ' Should several setting rows exist, the last one read is used.
                        Do While drLastTask.Read
                            iLastTaskUID = drLastTask.Item(0)
                        Loop
                    End Using

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End Using

            If iLastTaskUID > -1 And lstTaskUIDs.Contains(iLastTaskUID) Then
                cboTask.SelectedIndex = lstTaskUIDs.IndexOf(iLastTaskUID)

            ElseIf cboTask.Properties.Items.Count > 0 Then
                cboTask.SelectedIndex = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Deletes then inserts in one batch so each user keeps at most one LAST_TASK row under AREA
    ''' TRANSMIT.
    ''' </summary>
    Private Sub SaveLastTaskSetting()

        If cboTask.SelectedIndex > -1 Then

            Dim sSQL As String = "DELETE FROM USER_SETTINGS WHERE AREA='TRANSMIT' AND SELECTION='LAST_TASK' AND USER_CODE=@USER;" & vbCrLf
            sSQL &= "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES (@USER,'TRANSMIT','LAST_TASK',@TaskUID,'')"
            Using cmdTask As New SqlClient.SqlCommand(sSQL, cnLocal)

                cmdTask.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
                ' The UID is taken from lstTaskUIDs at the combo's index, not from the row text.
                cmdTask.Parameters.AddWithValue("@TASKUID", lstTaskUIDs(cboTask.SelectedIndex))

                Try
                    cmdTask.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End Using

        End If

    End Sub

    Private Sub cboShowTasksAssignedTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowTasksAssignedTo.SelectedIndexChanged

        RefreshTasks()

    End Sub

    Private Sub cboShowTasksOfType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowTasksOfType.SelectedIndexChanged

        RefreshTasks()

    End Sub

    Private Sub cboShowTaskGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShowTaskGroup.SelectedIndexChanged

        RefreshTasks()

    End Sub

    ''' <summary>
    ''' Saving comes first so the selection is remembered even if running the task's SQL fails.
    ''' </summary>
    Private Sub cboTask_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTask.SelectedIndexChanged

        SaveLastTaskSetting()

        ShowTaskResults()

    End Sub


    Private Sub ShowTaskResults()

        Dim sSQL As String = ""

        If cboTask.SelectedIndex > -1 Then
            'We've Selected a Task, go behind the scenes and get the SQL, populate the Grid with that Data
            ' To ensure we don't erase the SQL with stuff like a Billing Number for fils, we'll set it to a local variable.

            Dim oSelectedRow As DataRow = tblTasks.Rows(cboTask.SelectedIndex)

            ' USE_CUSTOM_SQL = 1 selects CUSTOM_SQL; any other value falls back to RESULTS_SQL.
            If oSelectedRow.Item("USE_CUSTOM_SQL") = 1 Then
                sSQL = oSelectedRow.Item("CUSTOM_SQL").ToString
            Else
                sSQL = oSelectedRow.Item("RESULTS_SQL").ToString
            End If

            'Now that we've got the SQL, we can add in the values we were given...
            Dim lstBillParams As New List(Of SqlClient.SqlParameter)
            If sBillNumbersPassedIn <> "" Then
                Dim lstBillParamNames As New List(Of String)
                ' Each value becomes its own parameter. Example: "'A1', 'B''2'" splits to "'A1'"
                ' and " 'B''2'", trimmed and unquoted to A1 as @BILL0 and B'2 as @BILL1, giving "
                ' AND ([BILLING_HEADER].[BILLING] IN (@BILL0,@BILL1))". Splitting happens before
                ' unquoting, so a comma inside quotes still splits the value.
                For Each sBill As String In sBillNumbersPassedIn.Split(","c)
                    Dim sBillValue As String = sBill.Trim
                    If sBillValue.Length >= 2 AndAlso sBillValue.StartsWith("'") AndAlso sBillValue.EndsWith("'") Then
                        sBillValue = sBillValue.Substring(1, sBillValue.Length - 2).Replace("''", "'")
                    End If
                    Dim sParamName As String = "@BILL" & lstBillParams.Count.ToString
                    lstBillParams.Add(New SqlClient.SqlParameter(sParamName, sBillValue))
                    lstBillParamNames.Add(sParamName)
                Next
                ' The clause names BILLING_HEADER, so the task's SQL must reference that table for
                ' the filter to apply.
                sSQL = modMain.InsertWhereClause(sSQL, " AND ([BILLING_HEADER].[BILLING] IN (" & String.Join(",", lstBillParamNames) & "))")
            End If


            tblResults = New DataTable("Results")
            ' An empty task SQL leaves tblResults as an empty table with no columns.
            If sSQL <> "" Then

                'Execute the Query and load the Results...
                Using cmdResults As New SqlClient.SqlCommand(sSQL, cnLocal)
                    If lstBillParams.Count > 0 Then cmdResults.Parameters.AddRange(lstBillParams.ToArray)
                    Try
                        Using drResults As SqlClient.SqlDataReader = cmdResults.ExecuteReader()
                            tblResults.Load(drResults)
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

            End If

            'Do we need to add the EDI Form / Connection Settings?
            Dim iEDI As Integer = 0
            ' If the task SQL already returns both EDI_ID and EDI_NAME, those columns are kept and
            ' no lookup is done.
            If tblResults.Columns.Contains("EDI_ID") Then iEDI += 1
            If tblResults.Columns.Contains("EDI_NAME") Then iEDI += 1

            If iEDI < 2 Then

                'Stash the Original EDI Named Columns somewhere in case we have no EDI connection?
                If iEDI = 1 Then
                    ' With only one of the pair present, all three EDI columns are dropped so the
                    ' computed versions below can be added under the same names.
                    If tblResults.Columns.Contains("EDI_ID") Then tblResults.Columns.Remove("EDI_ID")
                    If tblResults.Columns.Contains("EDI_NAME") Then tblResults.Columns.Remove("EDI_NAME")
                    If tblResults.Columns.Contains("EDI_FORM") Then tblResults.Columns.Remove("EDI_FORM")
                End If

                'Lets Build the Query for the Latest EDI Detail Information.
                Dim dsResults As New DataSet
                Dim tblNameLookup As New DataTable("EDI_CONNECTIONS")
                ' vwTransmitBill supplies each bill's connection and form; LEFT joins keep bills
                ' whose connection or form has no header row, leaving those names null.
                sSQL = "SELECT vwTransmitBill.BILLING, vwTransmitBill.EDI_CONN, CONCAT(EDI_HEADER.CX_NAME, ' - ', REPORT_HEADER.Name) AS EDI_NAME, vwTransmitBill.EDI_FORM, REPORT_HEADER.Name as FORM_NAME "
                sSQL &= "FROM vwTransmitBill LEFT OUTER JOIN EDI_HEADER ON vwTransmitBill.EDI_CONN = EDI_HEADER.UID LEFT OUTER JOIN REPORT_HEADER ON vwTransmitBill.EDI_FORM = REPORT_HEADER.UID"
                Using cmdLookup As New SqlClient.SqlCommand(sSQL, cnLocal)
                    Try
                        Using drLookup As SqlClient.SqlDataReader = cmdLookup.ExecuteReader()
                            tblNameLookup.Load(drLookup)
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using

                ' Both tables must share a DataSet before a DataRelation can link them.
                dsResults.Tables.Add(tblResults)
                dsResults.Tables.Add(tblNameLookup)

                Dim ParentRelation As DataRelation
                ' Links each result row to the lookup row with the same BILLING; tblResults must
                ' have a BILLING column for this to be built.
                ParentRelation = New System.Data.DataRelation("EDI_CONNECTIONS_NAMES", tblNameLookup.Columns("BILLING"), tblResults.Columns("BILLING"))

                dsResults.Relations.Add(ParentRelation)

                ' Expression columns read from the related lookup row on demand; a result row with
                ' no matching BILLING gets DBNull in all three.
                tblResults.Columns.Add("EDI_ID", GetType(Integer), "Parent(EDI_CONNECTIONS_NAMES).EDI_CONN") ' ConnectionSettings.UID
                tblResults.Columns.Add("EDI_NAME", GetType(String), "Parent(EDI_CONNECTIONS_NAMES).EDI_NAME")    ' EDI Connection
                tblResults.Columns.Add("EDI_FORM", GetType(Integer), "Parent(EDI_CONNECTIONS_NAMES).EDI_FORM") ' Form Uid

            End If

            gridResults.DataSource = tblResults
            ' Starts with every row selected in the grid.
            viewResults.SelectAll()

            For Each col As DevExpress.XtraGrid.Columns.GridColumn In viewResults.Columns
                ' EDI_NAME becomes the grouping column, so rows appear grouped by connection and
                ' form; it and the other EDI helper columns are hidden and left out of printing.
                If col.FieldName.ToUpper = "EDI_NAME" Then
                    viewResults.Columns(col.AbsoluteIndex).Group()
                    viewResults.Columns(col.AbsoluteIndex).Visible = False
                    viewResults.Columns(col.AbsoluteIndex).OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                ElseIf col.FieldName.ToUpper = "FORM_NAME" Then
                    viewResults.Columns(col.AbsoluteIndex).Visible = False
                    viewResults.Columns(col.AbsoluteIndex).OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                ElseIf col.FieldName.ToUpper = "EDI_FORM" Then
                    viewResults.Columns(col.AbsoluteIndex).Visible = False
                    viewResults.Columns(col.AbsoluteIndex).OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                ElseIf col.FieldName.ToUpper = "EDI_ID" Then
                    viewResults.Columns(col.AbsoluteIndex).Visible = False
                    viewResults.Columns(col.AbsoluteIndex).OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End If
            Next

            ' Records who opened the task and when, after the results are shown.
            Using cmdUpdate As New SqlClient.SqlCommand("UPDATE TASKS Set LAST_OPENED=@OPENED, OPENED_BY=@USER WHERE UID=@UID", cnLocal)

                cmdUpdate.Parameters.AddWithValue("@OPENED", Now())
                cmdUpdate.Parameters.AddWithValue("@USER", iCurrentUserUID)
                cmdUpdate.Parameters.AddWithValue("@UID", oSelectedRow.Item("UID"))

                Try
                    cmdUpdate.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End Using

        End If

    End Sub


    Private Sub cboEDIConnection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEDIConnection.SelectedIndexChanged

        If cboEDIConnection.SelectedIndex > -1 Then

            ' Row index equals combo index because LoadEDIConnections added items in row order.
            txtFTPAddress.EditValue = tblFTPConnectionInfo.Rows(cboEDIConnection.SelectedIndex).Item("ADDRESS").ToString
            txtFTPKeyFile.Text = tblFTPConnectionInfo.Rows(cboEDIConnection.SelectedIndex).Item("KEY_FILE").ToString
            txtFTPPort.Text = tblFTPConnectionInfo.Rows(cboEDIConnection.SelectedIndex).Item("PORT").ToString
            txtFTPUser.Text = tblFTPConnectionInfo.Rows(cboEDIConnection.SelectedIndex).Item("USER_NAME").ToString
            txtFTPPassword.Text = tblFTPConnectionInfo.Rows(cboEDIConnection.SelectedIndex).Item("PASSWORD").ToString

            ' COMM_METHOD 1 (FTPS) and 2 (FTP) select the cboFTPType item of the same index; any
            ' other value selects index 0 (SFTP).
            Select Case tblFTPConnectionInfo.Rows(cboEDIConnection.SelectedIndex).Item("COMM_METHOD")
                Case 2
                    cboFTPType.SelectedIndex = 2
                Case 1
                    cboFTPType.SelectedIndex = 1
                Case Else
                    cboFTPType.SelectedIndex = 0
            End Select

            ' The local folder is fixed rather than read from the connection row.
            txtLocalDir.Text = "C:\ProgramData\SELRABEX\PHX\Downloads"
            txtRemoteDir.Text = tblFTPConnectionInfo.Rows(cboEDIConnection.SelectedIndex).Item("UPLOAD_PATH").ToString

            ' A numeric KEY_ALGORITHM is used directly as the key-exchange combo index; anything
            ' else falls back to index 0.
            If IsNumeric(tblFTPConnectionInfo.Rows(cboEDIConnection.SelectedIndex).Item("KEY_ALGORITHM")) Then
                cboFTPKeyExchange.SelectedIndex = tblFTPConnectionInfo.Rows(cboEDIConnection.SelectedIndex).Item("KEY_ALGORITHM")
            Else
                cboFTPKeyExchange.SelectedIndex = 0
            End If

            ' Called explicitly because setting the fields above may not fire every handler that
            ' would re-check.
            CheckToEnableConnectButton()

        End If

    End Sub

    ''' <summary>
    ''' Connect is enabled only when a local folder, a port, a user name and an FTP type are set,
    ''' there is a password or an existing key file, and the EDI combo text is longer than six
    ''' characters; the address is not among these conditions.
    ''' </summary>
    Private Sub CheckToEnableConnectButton()

        If txtLocalDir.Text.Length > 0 And (txtFTPPassword.Text.Length > 0 Or System.IO.File.Exists(txtFTPKeyFile.Text)) And txtFTPPort.Text.Length > 0 And txtFTPUser.Text.Length > 0 And cboEDIConnection.Text.Length > 6 And cboFTPType.SelectedIndex > -1 Then
            cmdConnect.Enabled = True
            ' The icon reflects the enabled state: green when Connect is usable, red otherwise.
            cmdConnect.Image = My.Resources.GreenCircle16
        Else
            cmdConnect.Enabled = False
            cmdConnect.Image = My.Resources.RedCircle16
        End If

    End Sub

    ''' <summary>
    ''' Each connection field re-runs the same check on every edit, so the button tracks typing as
    ''' well as combo picks.
    ''' </summary>
    Private Sub txtFTPAddress_TextChanged(sender As Object, e As EventArgs) Handles txtFTPAddress.TextChanged
        CheckToEnableConnectButton()
    End Sub

    Private Sub txtFTPKeyFile_TextChanged(sender As Object, e As EventArgs) Handles txtFTPKeyFile.TextChanged
        CheckToEnableConnectButton()
    End Sub

    Private Sub txtFTPPassword_TextChanged(sender As Object, e As EventArgs) Handles txtFTPPassword.TextChanged
        CheckToEnableConnectButton()
    End Sub

    Private Sub txtFTPPort_TextChanged(sender As Object, e As EventArgs) Handles txtFTPPort.TextChanged
        CheckToEnableConnectButton()
    End Sub

    Private Sub txtFTPUser_TextChanged(sender As Object, e As EventArgs) Handles txtFTPUser.TextChanged
        CheckToEnableConnectButton()
    End Sub

End Class
