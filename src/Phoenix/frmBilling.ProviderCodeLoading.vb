' Loads the provider and transaction-code lookups and the default claim, transmit and statement
' form choices for the billing form, and lets the user delete their saved custom grid layouts.
' LoadProviderLookups and LoadTransactionCodes each read a table over cnLocal into a shared
' DataTable field and bind it to the standalone lookup editors. On their first call they also
' build a grid repository item with its event handlers for a viewDetails column; later calls only
' rebind the data. Both can then push a newly added UID into a target chosen by iRowVisibleIndex.
' LoadFormDefaults reads PREFERENCES into form fields and the statement buttons, and the delete
' handler removes layout rows before calling LoadUserSettings.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.DataProcessing
Imports System
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    'Variables belonging to This Class instance 

    Public Sub LoadProviderLookups(Optional iInsertUID As Integer = -1, Optional iRowVisibleIndex As Integer = -1)

        'Sets datasource for lookup repository items, should be recalled when provider administration updates the underlying tables

        tblProvider = New DataTable

        ' Rows come back ordered by QCODE, and the popups show them in that order because the
        ' table is bound as loaded.
        Using cmdProv As New SqlClient.SqlCommand("SELECT [QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[NPI],[UID] FROM [PROVIDER] ORDER BY QCODE", cnLocal)
            Try
                Using rdr As SqlClient.SqlDataReader = cmdProv.ExecuteReader
                    ' On a failed query the error is shown and loading stops, so the
                    ' provider editors keep the table they were bound to before.
                    tblProvider.Load(rdr)
                End Using
            Catch ex As Exception
                ' Exiting here skips every rebind and insert step below, so a UID passed in is not
                ' applied when the reload fails.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        ' The charge-entry and payment-entry provider editors share the same tblProvider instance,
        ' so both always show the same provider list.
        With lupProvider
            .Properties.DataSource = tblProvider
            .Properties.PopupWidth = 600
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            ' PopulateColumns builds the popup columns from the table, so the UID column exists
            ' only after this call and can then be hidden.
            .Properties.PopulateColumns()
            .Properties.Columns("UID").Visible = False
            ' Typed text is matched against both the code and the full name.
            .SearchColumns = {"QCODE", "FULL_NAME"}
        End With

        With lupDetailProvider
            .Properties.DataSource = tblProvider
            .Properties.PopupWidth = 600
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .Properties.PopulateColumns()
            .Properties.Columns("UID").Visible = False
            .SearchColumns = {"QCODE", "FULL_NAME"}
        End With


        ' A missing DataSource marks the first call: the item is built and wired only then. Later
        ' calls only rebind the data, because running AddHandler again would make each handler
        ' fire twice per event.
        If riProviderLookupEdit.DataSource Is Nothing Then

            ' A new repository item replaces whatever instance the field held, so the settings and
            ' handlers below apply only to this new one.
            riProviderLookupEdit = New RepositoryItemLookUpEdit

            With riProviderLookupEdit
                .DataSource = tblProvider
                .PopupWidth = 600
                .DisplayMember = "QCODE"
                .ValueMember = "UID"
                .PopulateColumns()
                .Columns("UID").Visible = False
                .NullText = ""
                .TextEditStyle = TextEditStyles.Standard
                .AllowMouseWheel = False
                .SelectFirstRowOnEnterKey = True
                .SearchMode = SearchMode.AutoComplete
            End With

            ' These handlers are attached to the repository item, so they serve every cell editor
            ' the grid creates from it in the Provider column.
            AddHandler riProviderLookupEdit.EditValueChanged, AddressOf riProviderLookupEdit_EditValueChanged
            AddHandler riProviderLookupEdit.PopupFilter, AddressOf riProviderLookupEdit_PopupFilter
            AddHandler riProviderLookupEdit.KeyDown, AddressOf riProviderLookupEdit_KeyDown
            AddHandler riProviderLookupEdit.CloseUp, AddressOf riProviderLookupEdit_CloseUp
            AddHandler riProviderLookupEdit.QueryPopUp, AddressOf riProviderLookupEdit_QueryPopUp

            ' Assigning ColumnEdit is what makes the grid use this item for the Provider cells;
            ' without it the handlers above never run.
            viewDetails.Columns("Provider").ColumnEdit = riProviderLookupEdit
        Else
            ' Rebinding to the fresh table lets the popup show providers added since the last load
            ' without rebuilding the item.
            riProviderLookupEdit.DataSource = tblProvider
        End If

        ' The default of -1 for iInsertUID means reload only; any UID of 0 or more is pushed into
        ' the target that iRowVisibleIndex selects.
        If iInsertUID > -1 Then
            If iRowVisibleIndex = -3 Then
                'This is a new payment
                lupDetailProvider.EditValue = iInsertUID
            Else
                If iRowVisibleIndex = -2 Then
                    'This is a new charge
                    lupProvider.EditValue = iInsertUID
                Else
                    If iRowVisibleIndex = -1 Then
                        'coming from line edit provider look up new entry popup form

                        Dim lupThis As LookUpEdit

                        ' Focusing the new-item row and the Provider column before ShowEditor
                        ' makes the opened cell editor belong to that row, so the UID lands in the
                        ' row being entered.
                        viewDetails.FocusedRowHandle = GridControl.NewItemRowHandle
                        viewDetails.FocusedColumn = viewDetails.Columns("Provider")

                        ' ActiveEditor exists only while a cell editor is open, so ShowEditor has
                        ' to run before it is read.
                        viewDetails.ShowEditor()

                        ' TryCast yields Nothing if no editor opened or it is not a LookUpEdit,
                        ' and in that case the UID is silently not applied.
                        lupThis = TryCast(viewDetails.ActiveEditor, LookUpEdit)
                        If Not lupThis Is Nothing Then
                            ' The flag is True only while this assignment runs, so code that reads
                            ' it during the resulting EditValueChanged can tell this insert from
                            ' user input.
                            blnAddingNewProvider = True
                            lupThis.EditValue = iInsertUID
                            blnAddingNewProvider = False
                        End If
                    Else
                        'this is an existing charge or payment
                        Dim thisRowHandle As Integer = viewDetails.GetRowHandle(iRowVisibleIndex)

                        ' An out-of-range visible index gives a row handle that fails this check,
                        ' and then no cell is changed.
                        If viewDetails.IsValidRowHandle(thisRowHandle) Then
                            viewDetails.SetRowCellValue(thisRowHandle, viewDetails.Columns("Provider"), iInsertUID)
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works like LoadProviderLookups, but the only special index is -1 for the grid's new-item
    ''' row; every other index, including -2 and -3, is treated as a visible row index.
    ''' </summary>
    Public Sub LoadTransactionCodes(Optional iInsertUID As Integer = -1, Optional iRowVisibleIndex As Integer = -1)
        ' The full TRANSACTION_CODE table is kept in tblTransactionCodes, while the lookups get
        ' only the narrower copy built below.
        tblTransactionCodes = New DataTable("TRANSACTION_CODE")

        Using cmdCode As New SqlClient.SqlCommand("SELECT * FROM Transaction_Code ORDER BY QCODE", cnLocal)
            Try
                Using rdr As SqlClient.SqlDataReader = cmdCode.ExecuteReader
                    tblTransactionCodes.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using


        ' Only these three columns reach the popups, so PopulateColumns shows code and description
        ' with UID hidden.
        Dim SourceTableColumns As String() = {"QCODE", "Description", "UID"}
        tblTransactionCodeLookup = New DataTable("TRANSACTION_CODES")
        ' ToTable(False, ...) copies rows without removing duplicates and keeps the QCODE order
        ' from the query, since the default view has no sort.
        tblTransactionCodeLookup = tblTransactionCodes.DefaultView.ToTable(False, SourceTableColumns)

        ' The transaction-code lookup binds to the three-column copy, not the full table.
        With lupDetailCode.Properties
            .DataSource = tblTransactionCodeLookup
            .DisplayMember = "QCODE"
            .ValueMember = "UID"
            .PopulateColumns()
            .Columns("UID").Visible = False
            .PopupWidth = 600
        End With

        lupDetailCode.SearchColumns = {"QCODE", "Description"}

        ' Same first-call test as for providers, so the six handlers below are attached to each
        ' new repository item only once.
        If riTransactionCodeLookupEdit.DataSource Is Nothing Then

            riTransactionCodeLookupEdit = New RepositoryItemLookUpEdit

            With riTransactionCodeLookupEdit
                .DataSource = tblTransactionCodeLookup
                .DisplayMember = "QCODE"
                .ValueMember = "UID"
                .NullText = ""
                .AllowMouseWheel = True
                .SelectFirstRowOnEnterKey = False
                .SearchMode = SearchMode.AutoComplete
                .TextEditStyle = TextEditStyles.Standard
                ' Upper casing makes typed codes match QCODE values as entered, for example "ab"
                ' is shown and searched as "AB".
                .CharacterCasing = CharacterCasing.Upper
                .NullText = ""
                .PopulateColumns()
                .Columns("UID").Visible = False
                .PopupWidth = 600
            End With

            AddHandler riTransactionCodeLookupEdit.EditValueChanged, AddressOf riTransactionCodeLookupEdit_EditValueChanged
            AddHandler riTransactionCodeLookupEdit.PopupFilter, AddressOf riTransactionCodeLookupEdit_PopupFilter
            AddHandler riTransactionCodeLookupEdit.KeyDown, AddressOf riTransactionCodeLookupEdit_KeyDown
            AddHandler riTransactionCodeLookupEdit.CloseUp, AddressOf riTransactionCodeLookupEdit_CloseUp
            AddHandler riTransactionCodeLookupEdit.QueryPopUp, AddressOf riTransactionCodeLookupEdit_QueryPopUp
            ' Unlike the provider item, this one also handles ProcessNewValue, raised when the
            ' typed text matches no row in the lookup.
            AddHandler riTransactionCodeLookupEdit.ProcessNewValue, AddressOf riTransactionCodeLookupEdit_ProcessNewValue

            ' The column name must match viewDetails exactly; Columns returns Nothing for an
            ' unknown name and this assignment would then throw.
            viewDetails.Columns("TRANSACTION_CODE").ColumnEdit = riTransactionCodeLookupEdit
        Else
            riTransactionCodeLookupEdit.DataSource = tblTransactionCodeLookup
        End If

        ' As with providers, a UID below 0 means reload only.
        If iInsertUID > -1 Then
            If iRowVisibleIndex = -1 Then
                'coming from line edit procedure code look up new entry popup form
                Dim lupThis As LookUpEdit

                viewDetails.FocusedRowHandle = GridControl.NewItemRowHandle
                viewDetails.FocusedColumn = viewDetails.Columns("TRANSACTION_CODE")

                ' The editor has to be open for ActiveEditor to hold the cell's LookUpEdit; if it
                ' does not open, the UID is dropped.
                viewDetails.ShowEditor()

                lupThis = TryCast(viewDetails.ActiveEditor, LookUpEdit)
                ' Here no flag is set around the assignment, so the EditValueChanged handler runs
                ' as it would for user input.
                If Not lupThis Is Nothing Then lupThis.EditValue = iInsertUID
            Else
                Dim thisRowHandle As Integer = viewDetails.GetRowHandle(iRowVisibleIndex)

                ' A visible index that maps to no row, for example -2, gives a handle that fails
                ' this check and nothing is written.
                If viewDetails.IsValidRowHandle(thisRowHandle) Then
                    viewDetails.SetRowCellValue(thisRowHandle, viewDetails.Columns("TRANSACTION_CODE"), iInsertUID)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the claim, transmit and statement form id and name fields from PREFERENCES, then
    ''' relabels the statement print and transmit buttons from them.
    ''' </summary>
    Private Sub LoadFormDefaults()

        Dim sFormPref As String

        ' Each form column is an id into REPORT_HEADER, joined once per form under its own alias
        ' so each id gets its own Name.
        sFormPref = "SELECT        CF1.Name AS CLAIM_FORM1_NAME, CF2.Name AS CLAIM_FORM2_NAME, CF3.Name AS CLAIM_FORM3_NAME, XF1.Name AS XMIT_FORM1_NAME, XF2.Name AS XMIT_FORM2_NAME, XF3.Name AS XMIT_FORM3_NAME, "
        sFormPref += "PREFERENCES.DEFAULT_INITIAL_FORMAT, PREFERENCES.DEFAULT_DAILY_FORMAT, PREFERENCES.DEFAULT_PROGRESS_FORMAT, PREFERENCES.DEFAULT_ANNUAL_FORMAT, "
        sFormPref += "PREFERENCES.DEFAULT_DISCHARGE_FORMAT, PREFERENCES.DEFAULT_PROVIDER, PREFERENCES.EXERCISE_DOCUMENT, PREFERENCES.SHOW_MEDS, PREFERENCES.SHOW_PMHX, "
        sFormPref += "PREFERENCES.REMOVE_EMPTY, PREFERENCES.COPY_GOALS, PREFERENCES.NO_HIGHLIGHT, PREFERENCES.AUTO_CHART, PREFERENCES.HIGHEST_CHART, PREFERENCES.CLAIM_EDI, PREFERENCES.BATCH_EDI, "
        sFormPref += "PREFERENCES.RT_EDI, PREFERENCES.STATEMENT_EDI, PREFERENCES.CLAIM_FORM1, PREFERENCES.CLAIM_FORM2, PREFERENCES.CLAIM_FORM3, PREFERENCES.STATEMENT_FORM, PREFERENCES.XMIT_FORM1, "
        sFormPref += "PREFERENCES.XMIT_FORM2, PREFERENCES.XMIT_FORM3, PREFERENCES.XMIT_STATEMENT, PREFERENCES.SUPERBILL, PREFERENCES.STATEMENT_COLOR, PREFERENCES.STATEMENT_CC, "
        sFormPref += "PREFERENCES.STATEMENT_SEC_MESSAGE, PREFERENCES.STATEMENT_TOP_MESSAGE_1, PREFERENCES.STATEMENT_TOP_MESSAGE_2, PREFERENCES.STATEMENT_TOP_MESSAGE_3, "
        sFormPref += "PREFERENCES.STATEMENT_BOTTOM_MESSAGE_1, PREFERENCES.STATEMENT_BOTTOM_MESSAGE_2, PREFERENCES.STATEMENT_BOTTOM_MESSAGE_3, PREFERENCES.STATEMENT_BOTTOM_MESSAGE_4, "
        sFormPref += "PREFERENCES.STATEMENT_BOTTOM_MESSAGE_5, PREFERENCES.STATEMENT_AGING_MESSAGE_OPTION, PREFERENCES.STATEMENT_AGING_MESSAGE1, PREFERENCES.STATEMENT_AGING_MESSAGE_2, "
        sFormPref += "PREFERENCES.STATEMENT_AGING_MESSAGE_3, PREFERENCES.STATEMENT_AGING_MESSAGE_4, PREFERENCES.STATEMENT_AGING_MESSAGE_5, PREFERENCES.STATEMENT_PRINT_AGING, "
        sFormPref += "PREFERENCES.STATEMENT_PRINT_SUMMARY, PREFERENCES.STATEMENT_AGE_BY, PREFERENCES.STATEMENT_BRACKET_1, PREFERENCES.STATEMENT_BRACKET_2, PREFERENCES.STATEMENT_BRACKET_3, "
        sFormPref += "PREFERENCES.STATEMENT_BRACKET_4, STAT.Name AS STATEMENT_FORM_NAME, XSTAT.Name AS XMIT_STATEMENT_NAME "
        ' LEFT OUTER JOIN keeps the PREFERENCES row when an id matches no report; that form's name
        ' then comes back as DBNull.
        sFormPref += "FROM PREFERENCES LEFT OUTER JOIN REPORT_HEADER AS STAT ON PREFERENCES.STATEMENT_FORM = STAT.UID LEFT OUTER JOIN "
        sFormPref += "REPORT_HEADER AS XSTAT ON PREFERENCES.XMIT_STATEMENT = XSTAT.UID LEFT OUTER JOIN "
        sFormPref += "REPORT_HEADER AS XF3 ON PREFERENCES.XMIT_FORM3 = XF3.UID LEFT OUTER JOIN "
        sFormPref += "REPORT_HEADER AS XF2 ON PREFERENCES.XMIT_FORM2 = XF2.UID LEFT OUTER JOIN "
        sFormPref += "REPORT_HEADER AS XF1 ON PREFERENCES.XMIT_FORM1 = XF1.UID LEFT OUTER JOIN "
        sFormPref += "REPORT_HEADER AS CF3 ON PREFERENCES.CLAIM_FORM3 = CF3.UID LEFT OUTER JOIN "
        sFormPref += "REPORT_HEADER AS CF2 ON PREFERENCES.CLAIM_FORM2 = CF2.UID LEFT OUTER JOIN "
        sFormPref += "REPORT_HEADER AS CF1 ON PREFERENCES.CLAIM_FORM1 = CF1.UID "

        Using cmdPref As New SqlClient.SqlCommand(sFormPref, cnLocal)
            Try
                Using rdr As SqlClient.SqlDataReader = cmdPref.ExecuteReader
                    ' Every returned row overwrites the fields, so with several PREFERENCES rows
                    ' the last one read wins.
                    While rdr.Read
                        ' IsNumeric is False for DBNull, so a null id leaves the field at its
                        ' earlier value instead of failing in CInt.
                        If IsNumeric(rdr.Item("CLAIM_FORM1")) Then iForm1 = CInt(rdr.Item("CLAIM_FORM1"))
                        ' Convert.ToString turns a DBNull name into an empty string, so a button
                        ' label can end with just the dash.
                        sForm1 = Convert.ToString(rdr.Item("CLAIM_FORM1_NAME"))
                        If IsNumeric(rdr.Item("CLAIM_FORM2")) Then iForm2 = CInt(rdr.Item("CLAIM_FORM2"))
                        sForm2 = Convert.ToString(rdr.Item("CLAIM_FORM2_NAME"))
                        If IsNumeric(rdr.Item("CLAIM_FORM3")) Then iForm3 = CInt(rdr.Item("CLAIM_FORM3"))
                        sForm3 = Convert.ToString(rdr.Item("CLAIM_FORM3_NAME"))
                        If IsNumeric(rdr.Item("XMIT_FORM1")) Then iXmit1 = CInt(rdr.Item("XMIT_FORM1"))
                        sXmit1 = Convert.ToString(rdr.Item("XMIT_FORM1_NAME"))
                        If IsNumeric(rdr.Item("XMIT_FORM2")) Then iXmit2 = CInt(rdr.Item("XMIT_FORM2"))
                        sXmit2 = Convert.ToString(rdr.Item("XMIT_FORM2_NAME"))
                        If IsNumeric(rdr.Item("XMIT_FORM3")) Then iXmit3 = CInt(rdr.Item("XMIT_FORM3"))
                        sXmit3 = Convert.ToString(rdr.Item("XMIT_FORM3_NAME"))
                        If IsNumeric(rdr.Item("XMIT_STATEMENT")) Then iXmitStatement = CInt(rdr.Item("XMIT_STATEMENT"))
                        sXmitStatement = Convert.ToString(rdr.Item("XMIT_STATEMENT_NAME"))
                        If IsNumeric(rdr.Item("STATEMENT_FORM")) Then iFormStatement = CInt(rdr.Item("STATEMENT_FORM"))
                        sFormStatement = Convert.ToString(rdr.Item("STATEMENT_FORM_NAME"))
                    End While
                End Using
            Catch ex As Exception
                ' After an error the button update below still runs, using whatever the fields
                ' held before the failed read.
                MsgBox(ex.Message)
            End Try
        End Using

        ' A negative id leaves both transmit buttons with their existing Tag and Text; otherwise
        ' the id goes into Tag and the name into the label.
        If iXmitStatement > -1 Then
            cmdXMitStatementAccount.Tag = iXmitStatement
            cmdXMitStatementAccount.Text = "Statement - Account - " & sXmitStatement
            cmdXMitStatementVisit.Tag = iXmitStatement
            cmdXMitStatementVisit.Text = "Statement - Visit - " & sXmitStatement
        End If

        If iFormStatement > -1 Then

            cmdPrintStatementAccount.Tag = iFormStatement
            cmdPrintStatementAccount.Text = "Statement - Account - " & sFormStatement
            cmdPrintStatementVisit.Tag = iFormStatement
            cmdPrintStatementVisit.Text = "Statement - Visit - " & sFormStatement

        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes this user's saved charge and payment grid layouts and their
    ''' USER_SETTINGS pointers, then reloads the user settings.
    ''' </summary>
    Private Sub barcmdDeleteCustomColumns_ItemClick(sender As Object, e As ItemClickEventArgs) Handles barcmdDeleteCustomColumns.ItemClick

        Dim sSql As String
        Dim msg As Integer
        Dim msgStyle As MsgBoxStyle

        ' The style values add up to YesNoCancel with the third button as default:
        ' AbortRetryIgnore 2 plus OkCancel 1 gives 3, so Cancel is preselected and only Yes
        ' deletes.
        msgStyle = MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton3

        msg = MsgBox("Are you sure you wish to delete any custom column configurations for this user?", msgStyle, "Confirm Delete")
        If msg = MsgBoxResult.Yes Then
            sSql = ""
            ' A layout UID below 0 means none is saved, so its two DELETE statements are left out
            ' of the batch.
            If iChgDetailGridLayoutUID > -1 Then
                sSql += "DELETE FROM CUSTOM_GRIDS WHERE UID=@CHGUID;" & vbNewLine
                sSql += "DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA = 'BILLING' AND SELECTION = 'CUSTOM_CHARGE_GRID';" & vbNewLine
            End If
            If iPayDetailGridLayoutUID > -1 Then
                sSql += "DELETE FROM CUSTOM_GRIDS WHERE UID=@PAYUID;" & vbNewLine
                sSql += "DELETE FROM USER_SETTINGS WHERE USER_CODE=@USER AND AREA = 'BILLING' AND SELECTION = 'CUSTOM_PAYMENT_GRID';" & vbNewLine
            End If
            ' All three parameters are added even when their statements are absent, so the same
            ' command serves any mix of layouts.
            Using cmd As New SqlClient.SqlCommand(sSql, cnLocal)
                cmd.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
                cmd.Parameters.AddWithValue("@CHGUID", iChgDetailGridLayoutUID)
                cmd.Parameters.AddWithValue("@PAYUID", iPayDetailGridLayoutUID)
                Try
                    ' With no saved layouts the batch is empty and nothing is sent to the server.
                    If sSql <> "" Then cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            ' LoadUserSettings runs whether the delete ran, was skipped or failed.
            LoadUserSettings()

        End If

    End Sub


End Class
