' Builds and fills the fee schedule editor. Load reads FEE_HEADER into an adapter-backed table,
' builds its update commands, loads the custom field definitions and lookup lists, and then picks
' the starting record from iPassedInUID. FillFields clears the form and then shows the row at
' iCurrentRow: its header fields, its date-range buttons, its insurances and its custom fields.
' Custom fields are defined by rows in CUSTOM_FIELDS, which are turned into layout items at load
' time. FillCustomFields and SaveCustomFields later find those controls again by CONTROL_NAME and
' map each one to the FEE_HEADER column named in FIELD. FillFeeSchedules loads the detail grid for
' the current schedule and date range.
Partial Public Class frmFeeSchedules
    Inherits System.Windows.Forms.Form

    Private Sub LoadCustomFields()
        Dim lciNew As DevExpress.XtraLayout.LayoutControlItem
        Dim txtNew As DevExpress.XtraEditors.TextEdit
        Dim cboNew As DevExpress.XtraEditors.ComboBoxEdit
        Dim strItems() As String
        Dim strItemList As String
        tblCustomFields = New DataTable
        ' Each CUSTOM_FIELDS row for this form becomes one extra editor. tblCustomFields stays in
        ' memory because the fill and save routines walk the same rows to find their controls.
        Using cmdCustomFields As New SqlClient.SqlCommand("SELECT * FROM CUSTOM_FIELDS WHERE FORM='FEE_SCHEDULE'", cnLocal)
            Try
                Using drCustomFields As SqlClient.SqlDataReader = cmdCustomFields.ExecuteReader
                    tblCustomFields.Load(drCustomFields)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' The table is created before the query runs, so a failed load leaves it empty
                ' rather than Nothing. The Rows.Count checks in the fill and save routines then
                ' simply skip their work.
                Exit Sub
            End Try
        End Using
        If tblCustomFields.Rows.Count > 0 Then
            For Each tblRow As DataRow In tblCustomFields.Rows
                lciNew = New DevExpress.XtraLayout.LayoutControlItem
                ' AddItem appends the new item to the layout control, and the item returned by
                ' that call is the one configured below.
                lciNew = LayoutControlFeeSchedules.AddItem
                lciNew.Name = tblRow("LAYOUT_CONTROL_NAME").ToString
                lciNew.Text = tblRow("CAPTION").ToString
                ' CONTROL_TYPE is compared in lower case. A type other than txt or cbo leaves a
                ' layout item that shows only its caption and holds no editor.
                Select Case tblRow("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        txtNew = New DevExpress.XtraEditors.TextEdit
                        txtNew.Name = tblRow("CONTROL_NAME").ToString
                        AddHandler txtNew.TextChanged, AddressOf CustomFieldChanged
                        ' MAXLENGTH is applied only when it is numeric, so a null or blank value
                        ' leaves the editor's default length.
                        If IsNumeric(tblRow("MAXLENGTH")) Then
                            txtNew.Properties.MaxLength = tblRow("MAXLENGTH")
                        End If
                        lciNew.Control = txtNew
                    Case "cbo"
                        cboNew = New DevExpress.XtraEditors.ComboBoxEdit
                        cboNew.Name = tblRow("CONTROL_NAME").ToString
                        ' With the text editor disabled, the user can only pick a listed item, and
                        ' cannot type free text.
                        cboNew.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
                        ' The change handlers also fire when FillCustomFields sets values in code,
                        ' which is why FillFields turns Save off again after filling.
                        AddHandler cboNew.SelectedIndexChanged, AddressOf CustomFieldChanged
                        If tblRow("ITEMS").ToString <> "" Then
                            strItemList = tblRow("ITEMS").ToString
                            ' ITEMS holds one entry per line. Line feeds are dropped and the text
                            ' is split on carriage returns, so "A" CR LF "B" gives the items "A"
                            ' and "B". A trailing line break adds an empty last item.
                            strItemList = strItemList.Replace(Chr(10), "")
                            strItems = strItemList.Split(Chr(13))
                            cboNew.Properties.Items.AddRange(strItems)
                        End If
                        lciNew.Control = cboNew
                End Select
            Next
        End If
    End Sub

    Private Sub CustomFieldChanged()
        ' Any custom field edit turns Save on, but only as far as blnCanSave allows.
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub FillCustomFields()
        ' Controls are found by the CONTROL_NAME that LoadCustomFields gave them. A missing
        ' control, or a FIELD that is not a FEE_HEADER column, is skipped without error.
        If tblCustomFields.Rows.Count > 0 Then
            For Each tblRow As DataRow In tblCustomFields.Rows
                Select Case tblRow("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txtNewEdit As DevExpress.XtraEditors.TextEdit = LayoutControlFeeSchedules.GetControlByName(tblRow("CONTROL_NAME").ToString)
                        If txtNewEdit IsNot Nothing Then
                            If tblFeeSchedules.Columns.Contains(tblRow("FIELD").ToString) Then
                                txtNewEdit.Text = tblFeeSchedules.Rows(iCurrentRow).Item(tblRow("FIELD").ToString).ToString
                            End If
                        End If
                    Case "cbo"
                        Dim cboNew As DevExpress.XtraEditors.ComboBoxEdit = LayoutControlFeeSchedules.GetControlByName(tblRow("CONTROL_NAME").ToString)
                        If cboNew IsNot Nothing Then
                            If tblFeeSchedules.Columns.Contains(tblRow("FIELD").ToString) Then
                                ' A DATATYPE starting with "nvar" means the column stores the item
                                ' text. Any other type stores the item's position in the list.
                                If tblRow("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    cboNew.EditValue = tblFeeSchedules.Rows(iCurrentRow).Item(tblRow("FIELD").ToString).ToString
                                Else
                                    If IsNumeric(tblFeeSchedules.Rows(iCurrentRow).Item(tblRow("FIELD"))) Then
                                        ' A stored index is used only if it is below the item
                                        ' count. With 3 items, a stored 2 selects the third item,
                                        ' while a stored 3 is ignored and the combo keeps its
                                        ' previous value, because ClearFields does not reset
                                        ' custom fields.
                                        If cboNew.Properties.Items.Count > tblFeeSchedules.Rows(iCurrentRow).Item(tblRow("FIELD")) Then
                                            cboNew.SelectedIndex = tblFeeSchedules.Rows(iCurrentRow).Item(tblRow("FIELD"))
                                        End If
                                    End If
                                End If
                            End If
                        End If
                End Select
            Next
        End If
    End Sub

    Private Sub SaveCustomFields()
        If tblCustomFields.Rows.Count > 0 Then
            For Each tblRow As DataRow In tblCustomFields.Rows
                ' This mirrors FillCustomFields, so the text-versus-index choice on save matches
                ' the one made on load.
                Select Case tblRow("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txtNewEdit As DevExpress.XtraEditors.TextEdit = LayoutControlFeeSchedules.GetControlByName(tblRow("CONTROL_NAME").ToString)
                        If txtNewEdit IsNot Nothing Then
                            If tblFeeSchedules.Columns.Contains(tblRow("FIELD").ToString) Then UpdateFeeScheduleField(tblRow("FIELD").ToString, txtNewEdit.Text)
                        End If
                    Case "cbo"
                        Dim cboNew As DevExpress.XtraEditors.ComboBoxEdit = LayoutControlFeeSchedules.GetControlByName(tblRow("CONTROL_NAME").ToString)
                        If cboNew IsNot Nothing Then
                            If tblFeeSchedules.Columns.Contains(tblRow("FIELD").ToString) Then
                                If tblRow("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    UpdateFeeScheduleField(tblRow("FIELD").ToString, cboNew.Text)
                                Else
                                    ' When nothing is selected, SelectedIndex is -1, and that
                                    ' value is what gets passed.
                                    UpdateFeeScheduleField(tblRow("FIELD").ToString, cboNew.SelectedIndex)
                                End If
                            End If
                        End If
                End Select
            Next
            ' Update sends the changed FEE_HEADER rows through the commands built in Load. It runs
            ' only when custom fields exist.
            daFeeSchedules.Update(tblFeeSchedules)
        End If
    End Sub

    Private Sub frmFeeSchedules_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Load itself is not treated as a loading phase; FillFields raises blnLoading only while
        ' it fills.
        blnLoading = False
        tblFeeSchedules = New DataTable
        daFeeSchedules = New SqlClient.SqlDataAdapter("SELECT * FROM FEE_HEADER ORDER BY QCODE", cnLocal)
        ' BeginLoadData suspends notifications and constraint checks while rows are filled, and
        ' EndLoadData turns them back on.
        tblFeeSchedules.BeginLoadData()
        ' AddWithKey brings in key and column-length schema. SetMaxLengths depends on those column
        ' lengths, and the command builder needs the key to generate update and delete commands.
        daFeeSchedules.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daFeeSchedules.Fill(tblFeeSchedules)
        tblFeeSchedules.EndLoadData()
        cmbFeeSchedules = New SqlClient.SqlCommandBuilder(daFeeSchedules)
        daFeeSchedules.UpdateCommand = cmbFeeSchedules.GetUpdateCommand
        daFeeSchedules.DeleteCommand = cmbFeeSchedules.GetDeleteCommand
        daFeeSchedules.InsertCommand = InsertReadingBack(cmbFeeSchedules, "FEE_HEADER")
        ' The second column is then made the primary key explicitly, replacing whatever key the
        ' fill set.
        tblFeeSchedules.PrimaryKey = {tblFeeSchedules.Columns(1)}
        ' Existing QCODE values feed the code box's auto-complete list.
        txtQCode.AutoCompleteCustomSource.AddRange((From row As DataRow In tblFeeSchedules.Rows Select CStr(row("QCODE"))).ToArray)
        LoadCustomFields()
        SetMaxLengths()

        'Set up POS Lookup
        tblPOS = New DataTable
        Using cmdPOS As New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE [PICKLIST_UID]=13 ORDER BY QCODE", cnLocal)
            Try
                Using drPOS As SqlClient.SqlDataReader = cmdPOS.ExecuteReader
                    tblPOS.Load(drPOS)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The place-of-service lookup shows DESCRIPTION and stores QCODE.
        lupPOS.Properties.DataSource = tblPOS
        lupPOS.Properties.DisplayMember = "DESCRIPTION"
        lupPOS.Properties.ValueMember = "QCODE"

        'Set up Trans Code Lookup
        tblTransactionCodes = New DataTable
        Using cmdTransactionCodes As New SqlClient.SqlCommand("SELECT QCODE,Description,POS,Revenue_Code,CPT,CHARGE, UID FROM TRANSACTION_CODE WHERE CODE_TYPE IN ('C', 'H', 'V') ORDER BY QCODE", cnLocal)
            Try
                Using drTransactionCodes As SqlClient.SqlDataReader = cmdTransactionCodes.ExecuteReader
                    tblTransactionCodes.Load(drTransactionCodes)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' One transaction code table backs three lookups. The main lookup stores the code's UID,
        ' while the From and To lookups store QCODE.
        lupTransactionCode.Properties.DataSource = tblTransactionCodes
        lupTransactionCode.Properties.DisplayMember = "QCODE"
        lupTransactionCode.Properties.ValueMember = "UID"

        lupTCFrom.Properties.DataSource = tblTransactionCodes
        lupTCFrom.Properties.DisplayMember = "QCODE"
        lupTCFrom.Properties.ValueMember = "QCODE"

        lupTCTo.Properties.DataSource = tblTransactionCodes
        lupTCTo.Properties.DisplayMember = "QCODE"
        lupTCTo.Properties.ValueMember = "QCODE"

        lcgFeeScheduleUpdateTools.Expanded = False
        ' iPassedInUID selects the mode. Below -1 opens a blank new schedule, above -1 opens that
        ' one schedule, and exactly -1 browses all schedules from the first row. The first two
        ' modes disable record navigation.
        If iPassedInUID < -1 Then 'Flag for New Fee Schedule
            ClearFields()
            cmdFirst.Enabled = False
            cmdPrevious.Enabled = False
            cmdNext.Enabled = False
            cmdLast.Enabled = False
            cmdLookup.Enabled = False
            cmdAdd.Enabled = False
            cmdDelete.Enabled = False
            Dim strTitle As String = "Quick Edit Fee Schedule"
            If frmPassedIn IsNot Nothing Then
                ' The suffix is taken from two characters after the first dash, and the last dash
                ' must sit before the final two characters. For "Clinic - North" the title becomes
                ' "Quick Edit Fee Schedule for North".
                If frmPassedIn.Text.Contains("-") And frmPassedIn.Text.LastIndexOf("-") < frmPassedIn.Text.Length - 2 Then
                    strTitle = strTitle & " for " & frmPassedIn.Text.Substring(frmPassedIn.Text.IndexOf("-") + 2)
                End If
            End If
            Me.Text = strTitle
            txtFeeScheduleName.Focus()
        ElseIf iPassedInUID > -1 Then
            cmdAdd.Enabled = False
            cmdNext.Enabled = False
            cmdFirst.Enabled = False
            cmdLast.Enabled = False
            cmdPrevious.Enabled = False
            cmdLookup.Enabled = False
            cmdDelete.Enabled = False

            If tblFeeSchedules.Rows.Count > 0 Then
                iCurrentRow = 0
                ' The filter reads like "UID=42". If no row matches, iCurrentRow stays 0 and the
                ' first schedule is shown instead.
                Dim selectedFeeSchedules() As DataRow = tblFeeSchedules.Select("UID=" & iPassedInUID)
                If selectedFeeSchedules.Count > 0 Then
                    iCurrentRow = tblFeeSchedules.Rows.IndexOf(selectedFeeSchedules(0))
                End If
                FillFields()
            End If
        Else
            If tblFeeSchedules.Rows.Count > 0 Then
                iCurrentRow = 0
                FillFields()
            End If
        End If
    End Sub

    Private Sub SetMaxLengths()
        ' Both limits come from the column lengths loaded by the AddWithKey fill in Load.
        txtFeeScheduleName.Properties.MaxLength = tblFeeSchedules.Columns("NAME").MaxLength
        txtQCode.MaxLength = tblFeeSchedules.Columns("QCODE").MaxLength
    End Sub

    Private Sub ClearFields()
        ' An iCodeUID of -1 marks the form as holding no saved schedule.
        iCodeUID = -1
        txtQCode.Text = ""
        txtFeeScheduleName.EditValue = ""
        flxDates.Rows.Clear()
        flxDates.Columns.Clear()
        Dim colNewEffDate As DataGridViewButtonColumn
        Dim rowNewEffDate As DataGridViewRow
        colNewEffDate = New DataGridViewButtonColumn
        colNewEffDate.UseColumnTextForButtonValue = True
        colNewEffDate.Text = "All Service Dates"
        ' The grid is reset to one placeholder button, whose Tag of -1 stands for no stored date
        ' range, just as in FillEffectiveDates when there are no rows.
        colNewEffDate.Tag = -1
        colNewEffDate.Width = 160
        flxDates.Columns.AddRange(colNewEffDate)
        rowNewEffDate = New DataGridViewRow
        rowNewEffDate.CreateCells(flxDates)
        ' Each date range is a column in one row of buttons. The button shows the column Text, not
        ' this cell value.
        ' Mono's DataGridViewButtonCell takes no value on a row not yet in the grid: add the row first.
        flxDates.Rows.AddRange(rowNewEffDate)
        For Each col As DataGridViewButtonColumn In flxDates.Columns
            flxDates.Rows(0).Cells(col.Index).Value = col.HeaderText
        Next
        flxDates.Rows(0).Height = 44
        flxDates.ColumnHeadersVisible = False
        flxDates.CurrentCell = flxDates.Rows(0).Cells(0)
        ' tblFeeDetails is Nothing until FillFeeSchedules has run once.
        If tblFeeDetails IsNot Nothing Then
            If tblFeeDetails.Rows.Count > 0 Then tblFeeDetails.Rows.Clear()
        End If
        lcgInsurances.Expanded = False
        cmdSave.Enabled = False
    End Sub

    Private Sub FillFields()
        ' blnLoading stays True for the whole fill and is cleared on both the error path and the
        ' normal path.
        blnLoading = True
        ' ClearFields runs first so that fields from the previous record don't linger when the new
        ' row lacks them.
        ClearFields()
        Try
            iCodeUID = tblFeeSchedules.Rows(iCurrentRow).Item("UID")
            txtQCode.Text = tblFeeSchedules.Rows(iCurrentRow).Item("QCODE").ToString
            txtFeeScheduleName.EditValue = tblFeeSchedules.Rows(iCurrentRow).Item("NAME").ToString
            FillEffectiveDates()
            FillInsurances()
            FillCustomFields()

            splitFeeSchedule.Panel2Collapsed = True
            splitDates.Panel2Collapsed = True
            cmdSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
            blnLoading = False
            Exit Sub
        End Try
        blnLoading = False
        ' Save is switched off again last, because filling the custom fields fires their change
        ' handlers, which may have turned it on.
        cmdSave.Enabled = False
    End Sub

    Private Sub FillEffectiveDates()

        flxDates.Rows.Clear()
        flxDates.Columns.Clear()

        Dim colNewEffDate As DataGridViewButtonColumn
        Dim rowNewEffDate As DataGridViewRow

        ' Dates are ordered newest start first, so the most recent range becomes the first,
        ' selected button.
        Using cmd As New SqlClient.SqlCommand("SELECT * FROM FEE_DATES WHERE FEE_UID=@UID ORDER BY START_DATE DESC, END_DATE DESC", cnLocal)

            cmd.Parameters.AddWithValue("@UID", iCodeUID)

            Try
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

                    If dr.HasRows Then
                        While dr.Read
                            colNewEffDate = New DataGridViewButtonColumn
                            colNewEffDate.UseColumnTextForButtonValue = True
                            ' The label depends on which bounds are real dates. Both give "start -
                            ' end", a start alone gives "start or After", an end alone gives
                            ' "Before or on end", and neither gives "No Restrictions".
                            If IsDate(dr("START_DATE")) And IsDate(dr("END_DATE")) Then
                                colNewEffDate.Text = FormatDateTime(dr("START_DATE"), DateFormat.ShortDate) & " - " & FormatDateTime(dr("END_DATE"), DateFormat.ShortDate)
                            ElseIf IsDate(dr("START_DATE")) Then
                                colNewEffDate.Text = FormatDateTime(dr("START_DATE"), DateFormat.ShortDate) & " or After"
                            ElseIf IsDate(dr("END_DATE")) Then
                                colNewEffDate.Text = "Before or on " & FormatDateTime(dr("END_DATE"), DateFormat.ShortDate)
                            Else
                                colNewEffDate.Text = "No Restrictions"
                            End If
                            ' The Tag holds the FEE_DATES UID, which identifies the range a button
                            ' stands for.
                            colNewEffDate.Tag = dr("UID")
                            colNewEffDate.Width = 160
                            flxDates.Columns.AddRange(colNewEffDate)
                        End While
                    Else
                        colNewEffDate = New DataGridViewButtonColumn
                        colNewEffDate.UseColumnTextForButtonValue = True
                        colNewEffDate.Text = "All Service Dates"
                        colNewEffDate.Tag = -1
                        colNewEffDate.Width = 160
                        flxDates.Columns.AddRange(colNewEffDate)
                    End If

                    dr.Close()
                End Using
            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
            End Try

        End Using
        ' If the query failed, no columns were added, so the button row is not built.
        If flxDates.Columns.Count = 0 Then Exit Sub
        rowNewEffDate = New DataGridViewRow
        rowNewEffDate.CreateCells(flxDates)
        ' Mono's DataGridViewButtonCell takes no value on a row not yet in the grid: add the row first.
        flxDates.Rows.AddRange(rowNewEffDate)
        For Each col As DataGridViewButtonColumn In flxDates.Columns
            flxDates.Rows(0).Cells(col.Index).Value = col.HeaderText
        Next
        flxDates.Rows(0).Height = 44
        flxDates.ColumnHeadersVisible = False
        flxDates.CurrentCell = flxDates.Rows(0).Cells(0)
        splitDates.Panel2Collapsed = True
        lciDateSplit.Height = 44
    End Sub

    Private Sub FillFeeSchedules()
        tblFeeDetails = New DataTable
        ' Rows are limited to the current schedule (iCodeUID) and date range (iDateUID). The inner
        ' join leaves out any detail whose TC_UID has no matching transaction code.
        Using cmdFeeDetails As New SqlClient.SqlCommand("SELECT FEE_DETAIL.UID, FEE_DETAIL.TC_UID, TRANSACTION_CODE.QCODE AS TRANSACTION_CODE, FEE_DETAIL.CPT, FEE_DETAIL.M1, FEE_DETAIL.M2, FEE_DETAIL.M3, FEE_DETAIL.M4, FEE_DETAIL.REVENUE_CODE, FEE_DETAIL.CHARGE, FEE_DETAIL.EXPECTED, FEE_DETAIL.COPAY, FEE_DETAIL.POS FROM FEE_DETAIL INNER JOIN TRANSACTION_CODE ON FEE_DETAIL.TC_UID = TRANSACTION_CODE.UID WHERE FEE_UID=@UID AND DATE_UID=@DUID ORDER BY TRANSACTION_CODE.QCODE", cnLocal)
            cmdFeeDetails.Parameters.AddWithValue("@UID", iCodeUID)
            cmdFeeDetails.Parameters.AddWithValue("@DUID", iDateUID)
            Try
                Using drFeeDetails As SqlClient.SqlDataReader = cmdFeeDetails.ExecuteReader
                    tblFeeDetails.Load(drFeeDetails)
                End Using
            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
            End Try
        End Using
        flxFeeScheduleDetails.DataSource = tblFeeDetails
        ' Columns 0 and 1 are the detail UID and TC_UID from the query. The guard covers a failed
        ' load, which leaves the table without columns.
        If flxFeeScheduleDetails.Columns.Count > 1 Then
            flxFeeScheduleDetails.Columns(0).Visible = False
            flxFeeScheduleDetails.Columns(1).Visible = False
        End If

        flxFeeScheduleDetails.AutoResizeColumns()

    End Sub

End Class
