' Runs a modal pick list: the caller puts a table name in gloLookupFile (and optionally a flag in
' gloLookupMultiSelect), and Load builds the SELECT text, the sort choices and the matching
' search-field names for that table. Load then arms tmrFillDataTable, whose tick runs the query
' and binds the rows to flxLookup through a DataView and a BindingSource. Typing in txtSearchFor,
' in the grid or on the on-screen keys narrows the loaded rows with a client-side prefix filter on
' the chosen sort column, and the chosen sort index is saved per user in USER_SETTINGS. OK writes
' the picked value or values to gloLookupResult, sets the current-patient globals for PATIENT, and
' for REFPRVS may first copy an external provider row into the local REFPRVS table.
Imports System.Data.SqlClient
Imports Advantage.Data.Provider

Public Class frmLookup 
    ''' <summary>
    ''' strSQL holds the base SELECT. For SQL Server queries the tick appends strSQLWhere and
    ''' strSQLOrderBy to it, while the Advantage view runs strSQL on its own.
    ''' </summary>
    Dim strSQL As String, strSQLOrderBy As String
    Dim intSearchByIndex As Int16
    ''' <summary>
    ''' When set, the value starts with a space so it can be joined directly after strSQL, as in "
    ''' WHERE GYMPROG=1".
    ''' </summary>
    Dim strSQLWhere As String
    ''' <summary>
    ''' tblLookup holds the loaded rows, dvLookup wraps it, and bindSource wraps the view and
    ''' carries the search Filter. Each fill replaces the table and the view but keeps the same
    ''' bindSource.
    ''' </summary>
    Dim tblLookup As DataTable
    Dim bindSource As New BindingSource
    Dim dvLookup As DataView
    ''' <summary>
    ''' Column expression that the search box filters on, copied from strSearchFields whenever the
    ''' sort choice changes. It may be bracketed, for example "[Last Name]".
    ''' </summary>
    Dim strSearchField As String
    ''' <summary>
    ''' Has 11 slots, indexes 0 to 10. Slot i names the column for cboSortBy item i, so every setup
    ''' must add sort items and fill slots in the same order.
    ''' </summary>
    Dim strSearchFields(10) As String
    ''' <summary>
    ''' Set only for lookups that have an add/edit form. Load shows cmdAdd and cmdEdit only when it
    ''' is not Nothing.
    ''' </summary>
    Dim frmAddEditForm As Form
    Public SQL As String = ""

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Setting Cancel before closing lets a ShowDialog caller see the cancel result.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Loads the rows for the current view into the grid. Load, a view change and Add/Edit each
    ''' trigger it by enabling the timer.
    ''' </summary>
    Private Sub tmrFillDataTable_Tick(sender As Object, e As EventArgs) Handles tmrFillDataTable.Tick
        ' The timer is switched off first so each arming produces exactly one fill.
        tmrFillDataTable.Enabled = False

        ' This view is read from an Advantage database file through AdsConnection. Every other
        ' view is read from SQL Server through cnLocal.
        If cboViewBy.Text = "Medisoft Providers" Then
            ' A new connection is built for each fill from the configured path and server type.
            ' EndingSlash makes sure a separator comes before the file name, and the connection is
            ' opened read-only.
            Dim cn As New AdsConnection("Data Source=" & EndingSlash(sgloPMPath) & "mwddf.add;User ID=user;Password=password" & ";ServerType=" & sgloServerType & ";ReadOnly=True;TrimTrailingSpaces=True")
            Try
                cn.Open()
            Catch ex As Exception
                MsgBox(ex.Message)
                ' If the connection fails to open, the grid keeps whatever rows it already showed.
                Exit Sub
            End Try
            ' Only strSQL is run here, so any WHERE or ORDER BY text left by an earlier view is
            ' not applied to this query.
            Using cmd As New AdsCommand(strSQL, cn)
                Try
                    ' Any exception while reading is caught and shown, and the connection is then
                    ' closed below.
                    Using adsDR As AdsDataReader = cmd.ExecuteReader()
                        tblLookup = New DataTable
                        tblLookup.Load(adsDR)
                        dvLookup = New DataView(tblLookup)
                        bindSource.DataSource = dvLookup
                        flxLookup.DataSource = bindSource
                        adsDR.Close()
                        flxLookup.AutoResizeColumns()
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' Reached on both success and read failure, because the Catch above swallows the
            ' error.
            cn.Close()
        Else
            ' Example for PATIENT: "SELECT TOP 50 ... FROM PATIENT WHERE (INACTIVE=0 OR INACTIVE
            ' IS NULL)  ORDER BY QCODE". TOP applies after the ordering, so the first 50 active
            ' charts load, and the search box then filters only those 50 rows.
            Using oSQLCmd As New SqlClient.SqlCommand(strSQL & strSQLWhere & strSQLOrderBy, cnLocal)

                Try

                    Using oSQLDR As SqlClient.SqlDataReader = oSQLCmd.ExecuteReader
                        tblLookup = New DataTable
                        tblLookup.Load(oSQLDR)
                        dvLookup = New DataView(tblLookup)
                        bindSource.DataSource = dvLookup
                        ' Unbinding and dropping every column forces the grid to generate fresh
                        ' columns for the new table. Different views return different column sets,
                        ' so columns from an earlier query would otherwise remain.
                        flxLookup.DataSource = Nothing
                        flxLookup.ColumnCount = 0
                        flxLookup.DataSource = bindSource
                        oSQLDR.Close()
                        flxLookup.AutoResizeColumns()
                    End Using


                Catch ex As SqlClient.SqlException

                    ' Only SqlException is caught here. Any other exception from the read leaves
                    ' this handler.
                    MsgBox(ex.Message)

                End Try
            End Using
        End If


    End Sub

    ''' <summary>
    ''' Loads strSQL alone, with no WHERE or ORDER BY, into the grid through the same table, view
    ''' and bindSource chain. Unlike the tick above, it keeps existing grid columns and does not
    ''' resize them.
    ''' </summary>
    Private Sub tmrFillDataTable_Tick2(sender As Object, e As EventArgs)
        tmrFillDataTable.Enabled = False
        Using oSQLCmd As New SqlClient.SqlCommand(strSQL, cnLocal)
            Try

                Using oSQLDR As SqlClient.SqlDataReader = oSQLCmd.ExecuteReader
                    tblLookup = New DataTable
                    tblLookup.Load(oSQLDR)
                    dvLookup = New DataView(tblLookup)
                    bindSource.DataSource = dvLookup
                    flxLookup.DataSource = bindSource
                    oSQLDR.Close()
                End Using


            Catch ex As SqlClient.SqlException

                MsgBox(ex.Message)

            End Try
        End Using
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Clears gloLookupFile. gloLookupResult keeps the empty value Load gave it, so the caller
        ' sees no selection.
        gloLookupFile = ""
        Me.Close()

    End Sub

    ''' <summary>
    ''' Turns the grid selection into gloLookupResult and closes with OK. Some tables get special
    ''' formatting or side effects, described on each case below.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim intCounter As Integer, intCount As Integer

        ' With an empty grid the form closes without setting DialogResult, and gloLookupResult
        ' stays empty.
        If flxLookup.RowCount = 0 Then
            Me.Close()
            Exit Sub
        End If

        ' The multi-select path runs only when the box is both checked and shown. A hidden box
        ' that is still checked falls through to single selection.
        If ckMultiSelect.Checked And ckMultiSelect.Visible = True Then
            gloLookupResult = ""

            If flxLookup.SelectedRows.Count > 0 Then
                For intCount = 0 To flxLookup.SelectedRows.Count - 1
                    ' The second column is used when there is one, otherwise the first, matching
                    ' the single-select Case Else rule.
                    If flxLookup.ColumnCount > 1 Then
                        gloLookupResult = gloLookupResult & "; " & flxLookup.SelectedRows(intCount).Cells(1).Value
                    Else
                        gloLookupResult = gloLookupResult & "; " & flxLookup.SelectedRows(intCount).Cells(0).Value
                    End If

                Next

                ' Example: selected values X and Y build "; X; Y", and dropping the first
                ' character gives " X; Y". Values follow the order of SelectedRows, and with no
                ' selected rows the result stays "".
                gloLookupResult = gloLookupResult.Substring(1)

            End If

        Else

            Select Case UCase(gloLookupFile)

                Case "APPT_PROVIDER"
                    ' The code comes from the first selected row and the name from the current
                    ' row, joined by a tab.
                    gloLookupResult = flxLookup.SelectedRows(0).Cells(0).Value & vbTab & flxLookup.CurrentRow.Cells(1).Value
                Case "REFPRVS"

                    ' When an external provider view is showing, the picked row is copied into the
                    ' local REFPRVS table before the code is returned. Picks from the local view
                    ' insert nothing. The REFERRING lookup loads the same views but falls to Case
                    ' Else and copies nothing.
                    If cboViewBy.Text = "Medisoft Providers" Then
                        ' Check and insert run as one batch. An existing REFPRVS row with the same
                        ' QCODE is left unchanged and nothing is inserted.
                        Using oCmd As New System.Data.SqlClient.SqlCommand("IF NOT EXISTS( SELECT 1 FROM [REFPRVS] WHERE [QCODE] = @QCODE1) BEGIN INSERT INTO [REFPRVS] ([QCODE],[TITLE],[LNAME],[FNAME],[MIDDLE],[ADDRESS],[ZIP],[CITY],[STATE],[PHONE],[FAX],[NPI]) VALUES (@QCODE2,@TITLE,@LNAME,@FNAME,@MIDDLE,@ADDRESS,@ZIP,@CITY,@STATE,@PHONE,@FAX,@NPI) END;", cnLocal)
                            Try
                                oCmd.Parameters.AddWithValue("@QCODE1", flxLookup.CurrentRow.Cells(0).Value)
                                oCmd.Parameters.AddWithValue("@QCODE2", flxLookup.CurrentRow.Cells(0).Value)
                                ' Cell numbers follow the Advantage SELECT in
                                ' cboViewBy_SelectedIndexChanged. The title is first name, last
                                ' name and credentials, so "Ann", "Lee" and "MD" give "Ann Lee
                                ' MD". Reordering that SELECT shifts every index used here.
                                oCmd.Parameters.AddWithValue("@TITLE", flxLookup.CurrentRow.Cells(2).Value & " " & flxLookup.CurrentRow.Cells(1).Value & " " & flxLookup.CurrentRow.Cells(4).Value)
                                oCmd.Parameters.AddWithValue("@LNAME", flxLookup.CurrentRow.Cells(1).Value)
                                oCmd.Parameters.AddWithValue("@FNAME", flxLookup.CurrentRow.Cells(2).Value)
                                oCmd.Parameters.AddWithValue("@MIDDLE", flxLookup.CurrentRow.Cells(3).Value)
                                ' Cell 5 is the first street line and cell 6, the second street
                                ' line, is not copied. Cells 7 to 12 are City, State, Zip Code,
                                ' Phone, Fax and NPI, with ZIP taking cell 9.
                                oCmd.Parameters.AddWithValue("@ADDRESS", flxLookup.CurrentRow.Cells(5).Value)
                                oCmd.Parameters.AddWithValue("@ZIP", flxLookup.CurrentRow.Cells(9).Value)
                                oCmd.Parameters.AddWithValue("@CITY", flxLookup.CurrentRow.Cells(7).Value)
                                oCmd.Parameters.AddWithValue("@STATE", flxLookup.CurrentRow.Cells(8).Value)
                                oCmd.Parameters.AddWithValue("@PHONE", flxLookup.CurrentRow.Cells(10).Value)
                                oCmd.Parameters.AddWithValue("@FAX", flxLookup.CurrentRow.Cells(11).Value)
                                oCmd.Parameters.AddWithValue("@NPI", flxLookup.CurrentRow.Cells(12).Value)

                                oCmd.ExecuteNonQuery()

                            Catch ex As SqlClient.SqlException

                                MsgBox(ex.Message)

                            End Try
                        End Using
                    ElseIf cboViewBy.Text = "Lytec Providers" Then

                        Using oCmd As New System.Data.SqlClient.SqlCommand("IF NOT EXISTS( SELECT 1 FROM [REFPRVS] WHERE [QCODE] = @QCODE1) BEGIN INSERT INTO [REFPRVS] ([QCODE],[TITLE],[LNAME],[FNAME],[MIDDLE],[ADDRESS],[ZIP],[CITY],[STATE],[PHONE],[FAX],[NPI]) VALUES (@QCODE2,@TITLE,@LNAME,@FNAME,@MIDDLE,@ADDRESS,@ZIP,@CITY,@STATE,@PHONE,@FAX,@NPI) END;", cnLocal)
                            Try
                                oCmd.Parameters.AddWithValue("@QCODE1", flxLookup.CurrentRow.Cells(0).Value)
                                oCmd.Parameters.AddWithValue("@QCODE2", flxLookup.CurrentRow.Cells(0).Value)
                                ' In this view the title comes straight from the Name column, cell
                                ' 4 of its SELECT. The other cells map the same way as in the
                                ' branch above.
                                oCmd.Parameters.AddWithValue("@TITLE", flxLookup.CurrentRow.Cells(4).Value)
                                oCmd.Parameters.AddWithValue("@LNAME", flxLookup.CurrentRow.Cells(1).Value)
                                oCmd.Parameters.AddWithValue("@FNAME", flxLookup.CurrentRow.Cells(2).Value)
                                oCmd.Parameters.AddWithValue("@MIDDLE", flxLookup.CurrentRow.Cells(3).Value)
                                oCmd.Parameters.AddWithValue("@ADDRESS", flxLookup.CurrentRow.Cells(5).Value)
                                oCmd.Parameters.AddWithValue("@ZIP", flxLookup.CurrentRow.Cells(9).Value)
                                oCmd.Parameters.AddWithValue("@CITY", flxLookup.CurrentRow.Cells(7).Value)
                                oCmd.Parameters.AddWithValue("@STATE", flxLookup.CurrentRow.Cells(8).Value)
                                oCmd.Parameters.AddWithValue("@PHONE", flxLookup.CurrentRow.Cells(10).Value)
                                oCmd.Parameters.AddWithValue("@FAX", flxLookup.CurrentRow.Cells(11).Value)
                                oCmd.Parameters.AddWithValue("@NPI", flxLookup.CurrentRow.Cells(12).Value)

                                oCmd.ExecuteNonQuery()

                            Catch ex As SqlClient.SqlException

                                MsgBox(ex.Message)

                            End Try
                        End Using

                    End If
                    ' Every REFPRVS view returns cell 0, the code, so after a copy the caller gets
                    ' the QCODE that now exists locally.
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value
                Case "PATIENT"
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value
                Case "ACCTTYPE"
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value
                Case "DIAGNOSIS", "DIAGNOSIS_EDIT"
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value
                Case "INSURANCE", "INSURANCE_EDIT"
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value
                Case "USERS"
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value
                Case "USER_SECURITY_TEMPLATES"
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value 'QCODE 
                Case "SURGICAL_PROCEDURES_EDIT"
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value 'QCODE 
                Case "PKDX"
                    ' Code and description are joined with a double-quote character, Chr(34), so
                    ' the caller has to split on that character.
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value & Chr(34) & flxLookup.CurrentRow.Cells(1).Value
                Case "BACKUP_JOBS"
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value
                Case "PKWARNINGS"
                    ' Code and message are joined with Chr(30) so the caller can split them apart.
                    gloLookupResult = flxLookup.CurrentRow.Cells(0).Value & Chr(30) & flxLookup.CurrentRow.Cells(1).Value
                ' Covers REFERRING, QUOTES, WORK_STATUS, PKDOSAGE, PKMEDS, PKPMHX and the other
                ' lookups without their own case. The second column is returned when present: for
                ' PKDOSAGE, whose SELECT is UID, QCODE, DESCRIPTION, the QCODE comes back, and for
                ' QUOTES the QUOTE text.
                Case Else
                    If flxLookup.ColumnCount > 1 Then
                        gloLookupResult = flxLookup.CurrentRow.Cells(1).Value
                    Else
                        gloLookupResult = flxLookup.CurrentRow.Cells(0).Value
                    End If

            End Select

            ' A value containing "---" counts as no pick. The result is cleared and the handler
            ' returns without closing, so the form stays open.
            If InStr(1, gloLookupResult, "---") > 0 Then
                gloLookupResult = ""
                Exit Sub
            End If

            If UCase(gloLookupFile) = "PATIENT" Then
                ' Cell 8 is UID in the PATIENT SELECT built by Load, and cells 1 and 2 give a name
                ' such as "Smith, Jo". Changing that SELECT's column order changes what lands in
                ' these globals.
                gloCurrentPatID = CLng(flxLookup.CurrentRow.Cells(8).Value)
                gloCurrentPatChart = flxLookup.CurrentRow.Cells(0).Value
                gloCurPatName = flxLookup.CurrentRow.Cells(1).Value & ", " & flxLookup.CurrentRow.Cells(2).Value
            End If
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub frmLookup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyClass.FormClosed
    End Sub

    ''' <summary>
    ''' Keyboard handling for the form: Escape cancels, Enter picks, and the arrow and page keys
    ''' move the grid selection.
    ''' </summary>
    Private Sub frmLookup_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyClass.KeyDown
        Select Case e.KeyCode

            Case System.Windows.Forms.Keys.Escape
                ' Escape goes through the same path as the Cancel button, clearing gloLookupFile.
                Me.cmdCancel_Click(cmdCancel, New System.EventArgs)

            Case System.Windows.Forms.Keys.Enter
                ' Enter acts like a grid click, so it confirms only when multi-select is off.
                Me.flxLookup_Click(flxLookup, New System.EventArgs)

            Case System.Windows.Forms.Keys.Down
                With flxLookup
                    ' These moves all read CurrentRow, so they do nothing when the grid has no
                    ' current row, as after a search that matches nothing.
                    If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index + 1 < .RowCount Then
                        ' The target index is read before CurrentCell moves. After the move,
                        ' CurrentRow is the new row, so the scroll line puts the new row at the
                        ' top.
                        .Rows(.CurrentRow.Index + 1).Selected = True
                        .CurrentCell = .Rows(.CurrentRow.Index + 1).Cells(0)
                        .FirstDisplayedScrollingRowIndex = .CurrentRow.Index
                    End If
                End With
            Case System.Windows.Forms.Keys.Up

                With flxLookup
                    If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index > 0 Then
                        .Rows(.CurrentRow.Index - 1).Selected = True
                        .CurrentCell = .Rows(.CurrentRow.Index - 1).Cells(0)
                        .FirstDisplayedScrollingRowIndex = .CurrentRow.Index
                    End If
                End With

            Case System.Windows.Forms.Keys.PageDown
                With flxLookup
                    ' The page moves nine rows. With 20 rows, row 0 goes to row 9; with 9 rows the
                    ' selection stays, because row 9 does not exist.
                    If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index + 9 < .RowCount Then
                        .Rows(.CurrentRow.Index + 9).Selected = True
                        .CurrentCell = .Rows(.CurrentRow.Index + 9).Cells(0)
                        .FirstDisplayedScrollingRowIndex = .CurrentRow.Index
                    End If
                End With
            Case System.Windows.Forms.Keys.PageUp
                With flxLookup
                    ' The selection moves only when the row nine above exists. For example, from
                    ' row 10 it moves to row 1, from row 9 to row 0, and from row 8 it stays.
                    If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index - 9 >= 0 Then
                        .Rows(.CurrentRow.Index - 9).Selected = True
                        .CurrentCell = .Rows(.CurrentRow.Index - 9).Cells(0)
                        .FirstDisplayedScrollingRowIndex = .CurrentRow.Index
                    End If
                End With

        End Select

    End Sub

    ''' <summary>
    ''' Sets up the lookup named by gloLookupFile and arms the first fill. An unknown name closes
    ''' the form before any query runs.
    ''' </summary>
    Private Sub frmLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyClass.Load

        Dim intCounter As Int16 = 0

        Dim intCount As Int16

        Me.CenterToParent()

        'clear the search fields array
        For intCount = 0 To 10
            ' Every slot is emptied so a search field left by an earlier setup cannot be picked up
            ' by the sort choice at the same index.
            strSearchFields(intCount) = ""
        Next

        frmAddEditForm = Nothing

        flxLookup.DataSource = Nothing
        cboSortBy.Items.Clear()
        cboViewBy.Items.Clear()
        gloLookupResult = ""
        strSQLOrderBy = ""
        txtSearchFor.Text = ""
        txtSearchFor.Visible = True
        cboSortBy.Visible = True

        ckMultiSelect.Checked = False

        ' Values above 0 show the multi-select box and values above 1 also check it. Checking it
        ' switches the grid to MultiSelect through CheckedChanged.
        If gloLookupMultiSelect > 0 Then
            ckMultiSelect.Visible = True
            If gloLookupMultiSelect > 1 Then
                ckMultiSelect.Checked = True
            End If
        Else
            ckMultiSelect.Visible = False
        End If

        ' Reset to -1 so the next opening hides the box unless the caller sets the flag again.
        gloLookupMultiSelect = -1

        strSQLWhere = ""

        ' Each case sets the title, the SELECT, the optional ORDER BY, and the sort items with
        ' their search fields in the same order.
        Select Case gloLookupFile.ToUpper
            Case "ACCTTYPE"
                Me.Text = "Select an Account Type"
                strSQL = "SELECT QCODE, DESCRIPTION FROM ACCTTYPE"
                strSQLOrderBy = " ORDER BY QCODE"
                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"
                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "DESCRIPTION"
            Case "APPT_PROVIDER"
                Me.Text = "Select a Provider"
                strSQL = "SELECT QCODE, FULL_NAME, LAST_NAME, FIRST_NAME FROM PHX_SHARED.DBO.USERS WHERE UID IN (SELECT USER_UID FROM USER_SECURITY)"
                strSQLOrderBy = " ORDER BY QCODE"
                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"
                cboSortBy.Items.Add("Full Name")
                strSearchFields(1) = "FULL_NAME"
                cboSortBy.Items.Add("Last Name")
                strSearchFields(2) = "LAST_NAME"
                cboSortBy.Items.Add("First Name")
                strSearchFields(3) = "FIRST_NAME"

            ' No ORDER BY is set here, so strSQLOrderBy keeps the empty value from above.
            Case "BACKUP_JOBS"
                Me.Text = "Select an Backup Job"
                strSQL = "SELECT [UID],[Description],[BackupFolder] FROM [Backup_Jobs]"
                cboSortBy.Items.Add("Description")
                strSearchFields(0) = "Description"
                cboSortBy.Items.Add("Backup Folder")
                strSearchFields(1) = "BackupFolder"

            Case "DIAGNOSIS", "DIAGNOSIS_EDIT", "PKDX"
                Me.Text = "Select a Diagnosis Code"
                strSQL = "SELECT QCODE, DESCRIPTION, ICD_CODE FROM DIAGNOSIS"
                strSQLOrderBy = " ORDER BY QCODE"

                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"

                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "DESCRIPTION"

                cboSortBy.Items.Add("Diagnosis Code")
                strSearchFields(2) = "ICD_CODE"
            Case "QUOTES"
                Me.Text = "Select a Quote"
                strSQL = "SELECT UID, QUOTE FROM QUOTES"
                strSQLOrderBy = " ORDER BY UID"

                cboSortBy.Items.Add("UID")
                strSearchFields(0) = "UID"

                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "QUOTE"

            Case "SURGICAL_PROCEDURES", "SURGICAL_PROCEDURES_EDIT"
                Me.Text = "Select a Surgical Procedure"
                strSQL = "SELECT QCODE, DESCRIPTION FROM SURGICAL_PROCEDURES"
                strSQLOrderBy = " ORDER BY QCODE"

                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"

                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "DESCRIPTION"
                ' Setting an add/edit form makes the Add and Edit buttons visible further down.
                frmAddEditForm = frmSurgicalProcedures

            Case "WORK_STATUS", "WORK_STATUS_EDIT"

                Me.Text = "Select a Work Status"
                strSQL = "SELECT QCODE, DESCRIPTION FROM WORK_STATUS"
                strSQLOrderBy = " ORDER BY QCODE"

                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"

                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "DESCRIPTION"
                frmAddEditForm = frmWorkStatus

            Case "INSURANCE", "INSURANCE_EDIT"

                Me.Text = "Select an Insurance Company"
                strSQL = "SELECT QCODE, NAME, ADDRESS, CITY, STATE, ZIP FROM INSURANCE"
                strSQLOrderBy = " ORDER BY QCODE"

                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"

                cboSortBy.Items.Add("Company Name")
                strSearchFields(1) = "NAME"

                cboSortBy.Items.Add("Address")
                strSearchFields(2) = "ADDRESS"

                cboSortBy.Items.Add("City")
                strSearchFields(3) = "CITY"

                cboSortBy.Items.Add("State")
                strSearchFields(4) = "STATE"

                cboSortBy.Items.Add("Zip Code")
                strSearchFields(5) = "ZIP"

            Case "PATIENT"
                cboViewBy.Visible = False
                Me.Text = "Select a Patient"
                strSQL = "SELECT TOP 50 QCODE, LNAME, FNAME, CONVERT(VARCHAR(10),DOB,101) as DOB, Address, City, State, Zip, UID FROM PATIENT"
                strSQLWhere = " WHERE (INACTIVE=0 OR INACTIVE IS NULL) "
                strSQLOrderBy = " ORDER BY QCODE"

                cboSortBy.Items.Add("Chart")
                strSearchFields(0) = "QCODE"

                cboSortBy.Items.Add("Last Name")
                strSearchFields(1) = "LNAME"

                cboSortBy.Items.Add("First Name")
                strSearchFields(2) = "FNAME"

                cboSortBy.Items.Add("Address")
                strSearchFields(3) = "Address"

                ' The default sort is item 1, Last Name, unless a saved setting overrides it.
                intCounter = 1

            Case "PKDOSAGE", "PKDOSAGE_EDIT"
                strSQL = "SELECT UID, QCODE, DESCRIPTION FROM PKDOSAGE"
                strSQLOrderBy = " ORDER BY QCODE"
                Me.Text = "Select a Dosage"
                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"
                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "DESCRIPTION"
            Case "PKMEDS", "PKMEDS_EDIT"
                strSQL = "SELECT UID, QCODE, DESCRIPTION FROM PKMEDS"
                strSQLOrderBy = " ORDER BY QCODE"
                Me.Text = "Select a Medication"
                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"
                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "DESCRIPTION"
            Case "PKPMHX", "PKPMHX_EDIT"
                strSQL = "SELECT UID, QCODE, DESCRIPTION FROM PKPMHX"
                strSQLOrderBy = " ORDER BY QCODE"
                Me.Text = "Select a Past Medical History Item"
                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"
                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "DESCRIPTION"

            Case "PKWARNINGS", "PKWARNINGS_EDIT"
                strSQL = "SELECT UID, QCODE, MESSAGE, DISPLAY_ON_PATIENT, DISPLAY_ON_NOTE FROM PKWARNINGS"
                Me.Text = "Select a Warning Message"
                strSQLOrderBy = " ORDER BY QCODE"
                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"
                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "MESSAGE"

            Case "REFERRING", "REFPRVS"
                Me.Text = "Select a Provider"
                ' The view list is filled only for these two PM types; otherwise it stays empty
                ' and is hidden below. Setting SelectedIndex raises
                ' cboViewBy_SelectedIndexChanged, which acts only while the combo is visible.
                If sgloPMType = "MEDISOFT" Then
                    cboViewBy.Items.Add("DALRIREL Providers")
                    cboViewBy.Items.Add("Medisoft Providers")
                    cboViewBy.SelectedIndex = 0
                ElseIf sgloPMType = "LYTEC" Then
                    cboViewBy.Items.Add("DALRIREL Providers")
                    cboViewBy.Items.Add("Lytec Providers")
                    cboViewBy.SelectedIndex = 0
                End If

                intCounter = 0
                strSQL = "SELECT QCODE, TITLE, LNAME, FNAME, ADDRESS, CITY, STATE, ZIP FROM REFPRVS"
                strSQLOrderBy = " ORDER BY QCODE"
                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"
                cboSortBy.Items.Add("Full Title")
                strSearchFields(1) = "TITLE"
                cboSortBy.Items.Add("Last Name")
                strSearchFields(2) = "LNAME"
                cboSortBy.Items.Add("First Name")
                strSearchFields(3) = "FNAME"
                cboSortBy.Items.Add("Address")
                strSearchFields(4) = "ADDRESS"
                cboSortBy.Items.Add("City")
                strSearchFields(5) = "CITY"
                cboSortBy.Items.Add("State")
                strSearchFields(6) = "STATE"
                cboSortBy.Items.Add("Zip Code")
                strSearchFields(7) = "ZIP"

            ' Reads the same table as ACCTTYPE but without an ORDER BY. In cmdOK it falls to Case
            ' Else and returns DESCRIPTION.
            Case "ACCTYPE"
                Me.Text = "Select an Account Type"
                strSQL = "SELECT QCODE, DESCRIPTION FROM ACCTTYPE"
                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"
                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "DESCRIPTION"

            Case "USERS"
                Me.Text = "Select a User Code"
                strSQL = "SELECT QCODE, FULL_NAME, LAST_NAME, FIRST_NAME, MIDDLE_INITIAL, USER_EXPIRES FROM PHX_SHARED.DBO.USERS WHERE UID IN (SELECT USER_UID FROM USER_SECURITY)"
                strSQLOrderBy = " ORDER BY QCODE"
                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"
                cboSortBy.Items.Add("User Name")
                strSearchFields(1) = "FULL_NAME"
                cboSortBy.Items.Add("Last Name")
                strSearchFields(2) = "LAST_NAME"
                cboSortBy.Items.Add("First Name")
                strSearchFields(3) = "FIRST_NAME"
                cboSortBy.Items.Add("Middle Initial")
                strSearchFields(4) = "MIDDLE_INITIAL"
                cboSortBy.Items.Add("Address")
                strSearchFields(5) = "ADDRESS"
                cboSortBy.Items.Add("City")
                strSearchFields(6) = "CITY"
                cboSortBy.Items.Add("State")
                strSearchFields(7) = "STATE"
                cboSortBy.Items.Add("Zip Code")
                strSearchFields(8) = "ZIP"

            Case "USER_SECURITY_TEMPLATES"
                Me.Text = "Select a Security Template"
                strSQL = "SELECT QCODE, DESCRIPTION FROM USER_SECURITY_TEMPLATES"
                strSQLOrderBy = " ORDER BY QCODE"
                cboSortBy.Items.Add("Quick Code")
                strSearchFields(0) = "QCODE"
                cboSortBy.Items.Add("Description")
                strSearchFields(1) = "DESCRIPTION"

            Case Else
                ' Returning before the timer is armed means no query runs for an unknown table
                ' name.
                MsgBox("Unable to locate table: " + gloLookupFile)
                Me.Close()

                Exit Sub

        End Select

        ' Reads this user's saved sort index for this lookup. If several rows come back, the last
        ' numeric value wins; on a SqlException the default from the Select Case is kept.
        Using oCmd As New SqlClient.SqlCommand("SELECT INT_VALUE FROM USER_SETTINGS WHERE AREA='LOOKUP' AND SELECTION=@SELECTION AND USER_CODE = @USER_CODE;", cnLocal)
            oCmd.Parameters.AddWithValue("@SELECTION", gloLookupFile.ToUpper)
            oCmd.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text.ToUpper)

            Try

                Using oDR As SqlClient.SqlDataReader = oCmd.ExecuteReader
                    While oDR.Read
                        If IsNumeric(oDR.Item(0)) Then

                            intCounter = CShort(oDR.Item(0))

                        End If

                    End While
                End Using


            Catch ex As SqlClient.SqlException

                MsgBox(ex.Message)

            End Try
        End Using

        ' A saved value is applied only when it is above 0 and within the list. With the four
        ' PATIENT sort items, a saved 3 selects Address, while a saved 7 is ignored and the
        ' default stays.
        If intCounter > 0 And cboSortBy.Items.Count >= intCounter + 1 Then

            ' Setting SelectedIndex raises cboSortBy_SelectedIndexChanged, which rewrites the
            ' saved setting and sets strSearchField.
            cboSortBy.SelectedIndex = intCounter

        End If

        If frmAddEditForm Is Nothing Then
            cmdAdd.Visible = False
            cmdEdit.Visible = False
        Else
            cmdAdd.Visible = True
            cmdEdit.Visible = True
        End If
        ' The fallback to item 0 also raises the sort handler, so any lookup with sort items
        ' starts with strSearchField set.
        If cboSortBy.SelectedIndex < 0 Then
            'see if there are items in cbo
            If cboSortBy.Items.Count > 0 Then
                cboSortBy.SelectedIndex = 0
            End If
        End If
        ' The view combo and its label are shown only when a case added view choices, which
        ' overrides the earlier PATIENT line.
        If cboViewBy.Items.Count > 0 Then
            cboViewBy.Visible = True
            lblView.Visible = True
        Else
            cboViewBy.Visible = False
            lblView.Visible = False
        End If

        ' The fill runs on the timer tick after Load returns, not inside Load.
        tmrFillDataTable.Enabled = True

    End Sub

    Private Sub txtSearchFor_TextChanged(sender As Object, e As EventArgs) Handles txtSearchFor.TextChanged

        If txtSearchFor.Text <> "" Then
            If strSearchField <> "" Then
                ' Brackets are stripped only for this check, because grid column names carry none,
                ' so "[Zip Code]" is looked up as "Zip Code". A search field that is not a grid
                ' column leaves the current filter unchanged.
                If flxLookup.Columns.Contains(strSearchField.Replace("[", "").Replace("]", "")) Then

                    ' The filter runs client-side on the DataView and matches by prefix. Single
                    ' quotes are doubled for the DataView expression syntax, so typing O'B on the
                    ' last-name sort gives "Convert(LNAME, 'System.String') Like 'O''B%'"; the
                    ' conversion lets a numeric column such as UID be searched too. Bracketed names
                    ' are kept here so column names with spaces still parse, as in
                    ' "Convert([Last Name], 'System.String') Like 'Sm%'".
                    bindSource.Filter = "Convert(" & strSearchField & ", 'System.String') Like '" & txtSearchFor.Text.Replace("'", "''") & "%'"
                    flxLookup.Refresh()

                End If
            End If
        Else
                ' An empty search box removes the filter and shows every loaded row.
                bindSource.Filter = Nothing
        End If
        
    End Sub

    ''' <summary>
    ''' A click confirms immediately only in single-select mode. In multi-select mode clicks build
    ''' the selection and the OK button submits it.
    ''' </summary>
    Private Sub flxLookup_Click(sender As Object, e As EventArgs) Handles flxLookup.Click
        If ckMultiSelect.Checked = False Then
            cmdOK_Click(cmdOK, New System.EventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Letters and digits typed while the grid has focus are appended to the search box, and
    ''' Backspace removes the last character. Other keys are ignored.
    ''' </summary>
    Private Sub flxLookup_KeyPress(sender As Object, e As KeyPressEventArgs) Handles flxLookup.KeyPress
        'Check for alpha

        If CStr(e.KeyChar) >= "A" And CStr(e.KeyChar) <= "Z" Then
            txtSearchFor.Text = txtSearchFor.Text & CStr(e.KeyChar)
        ElseIf CStr(e.KeyChar) >= "0" And CStr(e.KeyChar) <= "9" Then
            txtSearchFor.Text = txtSearchFor.Text & CStr(e.KeyChar)
        ElseIf CStr(e.KeyChar) >= "a" And CStr(e.KeyChar) <= "z" Then
            txtSearchFor.Text = txtSearchFor.Text & CStr(e.KeyChar)
        ElseIf e.KeyChar = ControlChars.Back Then
            If Len(txtSearchFor.Text) > 0 Then
                txtSearchFor.Text = txtSearchFor.Text.Substring(0, Len(txtSearchFor.Text) - 1)
            End If
        End If
         ' Runs the filter again even when the key changed nothing.
         txtSearchFor_TextChanged(txtSearchFor, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Saves the chosen sort index for this user and lookup, then points the search at the matching
    ''' column.
    ''' </summary>
    Private Sub cboSortBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSortBy.SelectedIndexChanged
        ' This local strSQL hides the form field, so the query text used by the fill timer is not
        ' touched here.
        Dim strSQL As String
        If cboSortBy.SelectedIndex > -1 Then

            ' The delete and the insert run as one batch, so this user-and-lookup pair is replaced
            ' rather than added again.
            strSQL = "DELETE FROM USER_SETTINGS WHERE USER_CODE = @USER_CODE AND AREA='LOOKUP' AND SELECTION = @SELECTION;" & vbCrLf
            strSQL = strSQL & "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) VALUES (@USER_CODE, 'LOOKUP', @SELECTION, @INT_VALUE, '');"

            Using oCmd As New SqlClient.SqlCommand(strSQL, cnLocal)
                oCmd.Parameters.AddWithValue("@USER_CODE", frmMain2.lblCurrentUser.Text.ToUpper)
                oCmd.Parameters.AddWithValue("@SELECTION", gloLookupFile.ToUpper)
                oCmd.Parameters.AddWithValue("@INT_VALUE", cboSortBy.SelectedIndex)

                Try

                    oCmd.ExecuteNonQuery()

                Catch ex As SqlClient.SqlException

                    MsgBox(ex.Message)

                End Try
            End Using
            ' The index stays within 0 to 10 because no setup adds more than 11 sort items.
            strSearchField = strSearchFields(cboSortBy.SelectedIndex)
            ' Clearing the text raises TextChanged when it was not empty, which drops the old
            ' filter.
            txtSearchFor.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Opens the add form, then re-fills the grid and searches for whatever result that form left.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click

        If frmAddEditForm Is Nothing Then
            Exit Sub
        End If
        ' gloFormLoadModifier tells the shared add/edit form which mode to open in.
        gloFormLoadModifier = "AddNew"


        frmAddEditForm.ShowDialog()


        ' A non-empty result re-arms the fill and puts the value into the search box, narrowing
        ' the grid by prefix on the current sort column.
        If gloLookupResult <> "" Then
            tmrFillDataTable.Enabled = True
            txtSearchFor.Text = gloLookupResult
        End If
    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        If frmAddEditForm Is Nothing Then
            Exit Sub
        End If
        gloFormLoadModifier = "Edit"
        ' The edit form receives the picked row's cell 0 through gloLookupResult.
        gloLookupResult = flxLookup.CurrentRow.Cells(0).Value
        frmAddEditForm.ShowDialog()


        If gloLookupResult <> "" Then
            tmrFillDataTable.Enabled = True
            txtSearchFor.Text = gloLookupResult
        End If
    End Sub
    Private Sub cmdKeyboard_Click(sender As Object, e As EventArgs) Handles cmdKeyboard.Click
        ' Toggles between two fixed heights; any height other than 328 goes to 328.
        If Me.Height = 328 Then
            Me.Height = 439
        Else
            Me.Height = 328
        End If
    End Sub
    ''' <summary>
    ''' Appends to the search box. Setting Text raises TextChanged, which applies the filter.
    ''' </summary>
    Private Sub AddKeyText(strText As String)
        txtSearchFor.Text = txtSearchFor.Text & strText

    End Sub

    Private Sub cmdQ_Click(sender As Object, e As EventArgs) Handles cmdQ.Click
        ' Each on-screen key button appends its one fixed character through AddKeyText.
        AddKeyText("Q")

    End Sub

    Private Sub cmdW_Click(sender As Object, e As EventArgs) Handles cmdW.Click
        AddKeyText("W")

    End Sub

    Private Sub cmdE_Click(sender As Object, e As EventArgs) Handles cmdE.Click
        AddKeyText("E")

    End Sub

    Private Sub cmdR_Click(sender As Object, e As EventArgs) Handles cmdR.Click
        AddKeyText("R")

    End Sub

    Private Sub cmdT_Click(sender As Object, e As EventArgs) Handles cmdT.Click
        AddKeyText("T")

    End Sub

    Private Sub cmdY_Click(sender As Object, e As EventArgs) Handles cmdY.Click
        AddKeyText("Y")

    End Sub

    Private Sub cmdU_Click(sender As Object, e As EventArgs) Handles cmdU.Click
        AddKeyText("U")

    End Sub

    Private Sub cmdI_Click(sender As Object, e As EventArgs) Handles cmdI.Click
        AddKeyText("I")

    End Sub

    Private Sub cmdO_Click(sender As Object, e As EventArgs) Handles cmdO.Click
        AddKeyText("O")

    End Sub

    Private Sub cmdP_Click(sender As Object, e As EventArgs) Handles cmdP.Click
        AddKeyText("P")

    End Sub

    Private Sub cmd7_Click(sender As Object, e As EventArgs) Handles cmd7.Click
        AddKeyText("7")

    End Sub

    Private Sub cmd8_Click(sender As Object, e As EventArgs) Handles cmd8.Click
        AddKeyText("8")

    End Sub

    Private Sub cmd9_Click(sender As Object, e As EventArgs) Handles cmd9.Click
        AddKeyText("9")

    End Sub

    Private Sub cmdA_Click(sender As Object, e As EventArgs) Handles cmdA.Click
        AddKeyText("A")

    End Sub

    Private Sub cmdS_Click(sender As Object, e As EventArgs) Handles cmdS.Click
        AddKeyText("S")

    End Sub

    Private Sub cmdD_Click(sender As Object, e As EventArgs) Handles cmdD.Click
        AddKeyText("D")

    End Sub

    Private Sub cmdF_Click(sender As Object, e As EventArgs) Handles cmdF.Click
        AddKeyText("F")

    End Sub

    Private Sub cmdG_Click(sender As Object, e As EventArgs) Handles cmdG.Click
        AddKeyText("G")

    End Sub

    Private Sub cmdH_Click(sender As Object, e As EventArgs) Handles cmdH.Click
        AddKeyText("H")

    End Sub

    Private Sub cmdJ_Click(sender As Object, e As EventArgs) Handles cmdJ.Click
        AddKeyText("J")

    End Sub

    Private Sub cmdK_Click(sender As Object, e As EventArgs) Handles cmdK.Click
        AddKeyText("K")

    End Sub

    Private Sub cmdL_Click(sender As Object, e As EventArgs) Handles cmdL.Click
        AddKeyText("L")

    End Sub

    Private Sub cmd4_Click(sender As Object, e As EventArgs) Handles cmd4.Click
        AddKeyText("4")

    End Sub

    Private Sub cmd5_Click(sender As Object, e As EventArgs) Handles cmd5.Click
        AddKeyText("5")

    End Sub

    Private Sub cmd6_Click(sender As Object, e As EventArgs) Handles cmd6.Click
        AddKeyText("6")

    End Sub

    Private Sub cmdZ_Click(sender As Object, e As EventArgs) Handles cmdZ.Click
        AddKeyText("Z")

    End Sub

    Private Sub cmdX_Click(sender As Object, e As EventArgs) Handles cmdX.Click
        AddKeyText("X")

    End Sub

    Private Sub cmdC_Click(sender As Object, e As EventArgs) Handles cmdC.Click
        AddKeyText("C")

    End Sub

    Private Sub cmdV_Click(sender As Object, e As EventArgs) Handles cmdV.Click
        AddKeyText("V")

    End Sub

    Private Sub cmdB_Click(sender As Object, e As EventArgs) Handles cmdB.Click
        AddKeyText("B")

    End Sub

    Private Sub cmdN_Click(sender As Object, e As EventArgs) Handles cmdN.Click
        AddKeyText("N")

    End Sub

    Private Sub cmdM_Click(sender As Object, e As EventArgs) Handles cmdM.Click
        AddKeyText("M")

    End Sub

    Private Sub cmd0_Click(sender As Object, e As EventArgs) Handles cmd0.Click
        AddKeyText("0")

    End Sub

    Private Sub cmd1_Click(sender As Object, e As EventArgs) Handles cmd1.Click
        AddKeyText("1")

    End Sub

    Private Sub cmd2_Click(sender As Object, e As EventArgs) Handles cmd2.Click
        AddKeyText("2")

    End Sub

    Private Sub cmd3_Click(sender As Object, e As EventArgs) Handles cmd3.Click
        AddKeyText("3")

    End Sub

    Private Sub cmdDecimal_Click(sender As Object, e As EventArgs) Handles cmdDecimal.Click
        ' The decimal point can be typed only from this button; the grid KeyPress path accepts
        ' only letters, digits and Backspace.
        AddKeyText(".")

    End Sub

    ''' <summary>
    ''' Switches the source or filter of the rows, then re-arms the fill. It does nothing while the
    ''' combo is hidden.
    ''' </summary>
    Private Sub cboViewBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboViewBy.SelectedIndexChanged
        If cboViewBy.Visible Then
            Select Case cboViewBy.Text
                ' The protocol, patient and encounter choices change only the WHERE text and keep
                ' the current SELECT and sort list.
                Case "All Protocols"
                    strSQLWhere = ""
                Case "Gym Protocols"
                    strSQLWhere = " WHERE GYMPROG=1"
                Case "Home Protocols"
                    strSQLWhere = " WHERE HOMEPROG=1"
                Case "Therex Protocols"
                    strSQLWhere = " WHERE THEREXPROG=1"
                Case "All Patients"
                    strSQLWhere = ""
                Case "Todays Patients"
                    strSQLWhere = ""
                Case "All Encounters"
                    strSQLWhere = ""
                Case "Incomplete Encounters"
                    strSQLWhere = ""
                Case "DALRIREL Providers"
                    strSQL = "SELECT QCODE, TITLE, LNAME, FNAME, ADDRESS, CITY, STATE, ZIP FROM REFPRVS"
                    strSQLWhere = ""
                    strSQLOrderBy = " ORDER BY QCODE"
                    ' Clearing the items sets SelectedIndex to -1, which the sort handler ignores.
                    ' Selecting item 0 afterwards saves the setting and sets the search field.
                    cboSortBy.Items.Clear()
                    cboSortBy.Items.Add("Quick Code")
                    strSearchFields(0) = "QCODE"
                    cboSortBy.Items.Add("Full Title")
                    strSearchFields(1) = "TITLE"
                    cboSortBy.Items.Add("Last Name")
                    strSearchFields(2) = "LNAME"
                    cboSortBy.Items.Add("First Name")
                    strSearchFields(3) = "FNAME"
                    cboSortBy.Items.Add("Address")
                    strSearchFields(4) = "ADDRESS"
                    cboSortBy.Items.Add("City")
                    strSearchFields(5) = "CITY"
                    cboSortBy.Items.Add("State")
                    strSearchFields(6) = "STATE"
                    cboSortBy.Items.Add("Zip Code")
                    strSearchFields(7) = "ZIP"
                    cboSortBy.SelectedIndex = 0
                    txtSearchFor.Text = ""
                Case "Medisoft Providers"
                    ' cmdOK reads this row by cell number when it copies a provider into REFPRVS,
                    ' so the column order here must stay as cmdOK expects.
                    strSQL = "SELECT MWRPH.CODE, MWRPH.[Last Name], MWRPH.[First Name], MWRPH.[Middle Initial], MWRPH.[Credentials], MWRPH.[Street 1], MWRPH.[Street 2], MWRPH.[City], MWRPH.[State], MWRPH.[Zip Code], MWRPH.[Phone], MWRPH.[Fax], [mwEDI_ID].NPI FROM MWRPH LEFT JOIN [mwEDI_ID] ON MWRPH.Code = [mwEDI_ID].Code"
                    cboSortBy.Items.Clear()
                    cboSortBy.Items.Add("CODE")
                    strSearchFields(0) = "CODE"
                    cboSortBy.Items.Add("Last Name")
                    strSearchFields(1) = "[Last Name]"
                    cboSortBy.Items.Add("First Name")
                    strSearchFields(2) = "[First Name]"
                    cboSortBy.Items.Add("Address")
                    strSearchFields(3) = "[Street 1]"
                    cboSortBy.Items.Add("City")
                    strSearchFields(4) = "City"
                    cboSortBy.Items.Add("State")
                    strSearchFields(5) = "State"
                    cboSortBy.Items.Add("Zip Code")
                    strSearchFields(6) = "[Zip Code]"
                    cboSortBy.Items.Add("NPI")
                    strSearchFields(7) = "NPI"

                    ' Starts this view sorted and searched by last name, item 1.
                    cboSortBy.SelectedIndex = 1
                    txtSearchFor.Text = ""
                Case "Lytec Providers"
                    ' This view is read through cnLocal using three-part names in the PM database.
                    ' Doubling "]" keeps the bracketed name intact, so a database named a]b is
                    ' written as [a]]b]. The sort list and search fields stay as the previous view
                    ' set them.
                    strSQL = "SELECT Address.Code, Address.[Last Name], Address.[First Name], Address.[Middle Initial], Address.Name, Address.[Address 1], Address.[Address 2], Address.City, Address.State, Address.[Zip Code], Address.Phone, Address.Fax, [EDI IDs].NPI FROM [" & sgloPMDBName.Replace("]", "]]") & "].dbo.[ADDRESS] LEFT JOIN [" & sgloPMDBName.Replace("]", "]]") & "].dbo.[EDI IDs] ON [" & sgloPMDBName.Replace("]", "]]") & "].dbo.Address.Code = [" & sgloPMDBName.Replace("]", "]]") & "].dbo.[EDI IDs].Code "
                    strSQLWhere = " WHERE TYPE = 3"
                    strSQLOrderBy = ""
                    txtSearchFor.Text = ""


            End Select
            ' The fill is re-armed for any view text, including choices that match no case above.
            tmrFillDataTable.Enabled = True
        End If

    End Sub

    Private Sub ckMultiSelect_CheckedChanged(sender As Object, e As EventArgs) Handles ckMultiSelect.CheckedChanged
        ' The grid allows several selected rows only while the box is checked; cmdOK reads
        ' SelectedRows in that mode.
        If ckMultiSelect.Checked Then
            flxLookup.MultiSelect = True
        Else
            flxLookup.MultiSelect = False
        End If
    End Sub
End Class
