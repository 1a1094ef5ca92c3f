' Maintains the table of ERA claim adjustment reason codes and, for each code, a grid of exception
' rows that override its posting settings under payer conditions, all through direct SQL on the
' shared connection cnLocal. On load, lookup tables for transaction codes, billing categories,
' insurance categories and insurers are read and bound to the edit panel and to the exception
' grid's dropdown editors. Selecting or double-clicking a list row calls EditReasonCode, which
' fills the collapsible edit panel and reloads that code's exceptions. lblUID.Tag holds the edited
' code's UID, or -1 for a new one, and both save routines branch on it. Edits in the panel enable
' cmdSave, and SaveReasonCodeDetails validates, inserts or updates, then reloads the list;
' exception rows are written by cmdSaveExceptions_Click, which needs the parent code to have a UID
' first.
Imports System.Data.SqlClient
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Public Class frmERAReasonCodes

    ''' <summary>
    ''' tblInsAdj and tblNoteCodes feed the transaction code lookup and also the save-time check of
    ''' the typed code, and tblBillCat1/tblBillCat2 are shared by the panel lookups and the
    ''' exception grid's BC1/BC2 editors; tblReasonCodes and tblReasonCodeExceptions are replaced
    ''' with new tables on every reload.
    ''' </summary>
    Private tblReasonCodes, tblNoteCodes, tblInsAdj, tblBillCat1, tblBillCat2, tblReasonCodeExceptions As DataTable

    ''' <summary>
    ''' Every change handler copies this flag into cmdSave.Enabled or cmdSaveExceptions.Enabled, so
    ''' while it is False no edit can enable saving; the code here only reads it.
    ''' </summary>
    Private blnCanSave As Boolean = True
    Private Sub linkWPC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles linkWPC.Click
        ' Opens the public claim adjustment reason code list in the default browser through the
        ' shell.
        Process.Start("https://x12.org/codes/claim-adjustment-reason-codes")
    End Sub

    Private Sub frmERAReasonCodes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Order matters: LoadBillingCategoryCodes must run before
        ' SetupReasonCodeExceptionsGridForDataEntry, because the BC1 and BC2 grid editors bind to
        ' tblBillCat1 and tblBillCat2, which are still Nothing until that load runs.
        LoadReasonCodes()
        LoadTransactionCodes()
        LoadBillingCategoryCodes()
        SetupReasonCodeExceptionsGridForDataEntry()
        ' The panel starts hidden; the row-change prompts in SelectionChanging and BeforeLeaveRow
        ' only act while it is open.
        splitERAReasonCodes.Collapsed = True
        tabsReasonCodeDetails.SelectedTabPage = lcgReasonCodeDetails
    End Sub

#Region "Reason Codes"
    ''' <summary>
    ''' Rebuilds the list grid on each call. The SQL turns the stored Payment_Action (0 to 2) and
    ''' Adjustment_Action (0 to 8) integers into text, showing '' for any other value, and the left
    ''' join shows the transaction code's QCODE instead of its UID, or '' when nothing matches, such
    ''' as the -1 stored when no code was picked.
    ''' </summary>
    Private Sub LoadReasonCodes()
        Dim sql As String = "SELECT ERA_REASON_CODES.UID, ERA_REASON_CODES.QCODE, ERA_REASON_CODES.Long_Description, ERA_REASON_CODES.Short_Description, "
        ' The panel saves combo SelectedIndex values into these columns, so the combo items must
        ' stay in the same order as these CASE labels or stored codes will show under the wrong
        ' text.
        sql &= " CASE [Payment_Action] WHEN 0 THEN 'Payments in Full' WHEN 1 THEN 'Partial Payments' WHEN 2 THEN 'Do Not Post Payment' ELSE '' END AS Payment_Action, "
        sql &= " CASE [Adjustment_Action] WHEN 0 THEN 'Write Off Code 1' WHEN 1 THEN 'Write Off Code 2' WHEN 2 THEN 'Note Code 1' WHEN 3 THEN 'Note Code 2' WHEN 4 THEN 'Payment Line/Note Code 1' WHEN 5 THEN 'Payment Line/Note Code 2'" _
            & " WHEN 6 THEN 'Charge Line/Note Code 1' WHEN 7 THEN 'Charge Line/Note Code 2' WHEN 8 THEN 'Do Not Post' ELSE '' END AS Adjustment_Action, ISNULL(TRANSACTION_CODE.QCODE, '') AS Transaction_Code,"
        sql &= " ERA_REASON_CODES.Print_On_Statement, ERA_REASON_CODES.BC1, ERA_REASON_CODES.BC2 FROM ERA_REASON_CODES LEFT OUTER JOIN TRANSACTION_CODE ON ERA_REASON_CODES.Transaction_Code = TRANSACTION_CODE.UID ORDER BY ERA_REASON_CODES.QCODE"
        ' A new table each time, so rebinding below replaces the earlier rows instead of adding to
        ' them.
        tblReasonCodes = New DataTable("ERA_REASON_CODES")
        Using cmdReasonCodes As New SqlCommand(sql, cnLocal)
            Try
                Using sdr As SqlDataReader = cmdReasonCodes.ExecuteReader
                    tblReasonCodes.Load(sdr)
                End Using
            Catch ex As Exception
                ' Errors are only shown; the method goes on to bind whatever rows were loaded.
                MsgBox(ex.Message)
            End Try
        End Using

        gridReasonCodes.DataSource = tblReasonCodes
        ' UID stays in the data, hidden, because EditReasonCode and the delete handler read it
        ' from the focused row.
        viewReasonCodes.Columns("UID").Visible = False
        viewReasonCodes.BestFitColumns()
        ' Print_On_Statement is stored as 1 or 0, so the check editor maps those byte values, and
        ' a null cell shows as unchecked instead of grayed.
        Dim rci As New RepositoryItemCheckEdit
        rci.ValueChecked = CByte(1)
        rci.ValueUnchecked = CByte(0)
        rci.AllowGrayed = False
        rci.NullStyle = StyleIndeterminate.Unchecked
        gridReasonCodes.RepositoryItems.Add(rci)
        viewReasonCodes.Columns("Print_On_Statement").ColumnEdit = rci

        ' Word-wrapping memo editors let the long and short descriptions show and edit as
        ' multi-line cells; each column gets its own editor.
        Dim repMemoEdit As New RepositoryItemMemoEdit
        repMemoEdit.WordWrap = True
        gridReasonCodes.RepositoryItems.Add(repMemoEdit)
        viewReasonCodes.Columns("Long_Description").ColumnEdit = repMemoEdit
        Dim repShortMemoEdit As New RepositoryItemMemoEdit
        repShortMemoEdit.WordWrap = True
        gridReasonCodes.RepositoryItems.Add(repShortMemoEdit)
        viewReasonCodes.Columns("Short_Description").ColumnEdit = repShortMemoEdit
    End Sub

    ''' <summary>
    ''' Reads two lists from Transaction_Code: type 'I' rows for write-off adjustments and type 'N'
    ''' rows for notes. The panel lookup starts on the 'I' list, and
    ''' cboAdjAction_SelectedIndexChanged swaps its source as the adjustment action changes.
    ''' </summary>
    Private Sub LoadTransactionCodes()
        tblInsAdj = New DataTable("TRANSACTION_CODES")
        Using cmdInsAdj As New SqlCommand("SELECT UID, QCODE, DESCRIPTION FROM Transaction_Code WHERE CODE_TYPE IN ('I') ORDER BY QCODE", cnLocal)
            Try
                Using sdr As SqlDataReader = cmdInsAdj.ExecuteReader
                    tblInsAdj.Load(sdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        tblNoteCodes = New DataTable("TRANSACTION_CODES")
        Using cmdNTE As New SqlCommand("SELECT UID, QCODE, DESCRIPTION FROM Transaction_Code WHERE CODE_TYPE IN ('N') ORDER BY QCODE", cnLocal)
            Try
                Using sdr As SqlDataReader = cmdNTE.ExecuteReader
                    tblNoteCodes.Load(sdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using


        lupTransactionCode.Properties.DataSource = tblInsAdj
        ' The lookup's value is the transaction code UID, which is what gets stored, while the
        ' user sees and types QCODE.
        lupTransactionCode.Properties.ValueMember = "UID"
        lupTransactionCode.Properties.DisplayMember = "QCODE"
    End Sub

    ''' <summary>
    ''' Loads the two billing category picklists, found through the picklist headers BILLCAT1 and
    ''' BILLCAT2.
    ''' </summary>
    Private Sub LoadBillingCategoryCodes()
        tblBillCat1 = New DataTable("BILLING_CATEGORY1")
        Using cmdBC1 As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE='BILLCAT1') ORDER BY QCODE", cnLocal)
            Try
                Using sdr As SqlDataReader = cmdBC1.ExecuteReader
                    tblBillCat1.Load(sdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        lupCategoryCode1.Properties.DataSource = tblBillCat1
        ' QCODE serves as both value and display, so BC1 and BC2 are stored as the category codes
        ' themselves, not as UIDs.
        lupCategoryCode1.Properties.ValueMember = "QCODE"
        lupCategoryCode1.Properties.DisplayMember = "QCODE"

        tblBillCat2 = New DataTable("BILLING_CATEGORY2")
        Using cmdBC2 As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE='BILLCAT2') ORDER BY QCODE", cnLocal)
            Try
                Using sdr As SqlDataReader = cmdBC2.ExecuteReader
                    tblBillCat2.Load(sdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        lupCategoryCode2.Properties.DataSource = tblBillCat2
        lupCategoryCode2.Properties.ValueMember = "QCODE"
        lupCategoryCode2.Properties.DisplayMember = "QCODE"
    End Sub

    Private Sub cmdAddReasonCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddReasonCode.Click
        ' ClearFields sets lblUID.Tag to -1, which SaveReasonCodeDetails reads as a request to
        ' insert.
        ClearFields()
        splitERAReasonCodes.Collapsed = False
    End Sub

    Private Sub cmdEditReasonCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditReasonCode.Click
        EditReasonCode()
    End Sub
    ''' <summary>
    ''' Resets the panel to new-code defaults: both action combos at index 0, print on statement
    ''' checked, lookups blank. Setting these values can fire the change handlers that enable
    ''' cmdSave, which is why EditReasonCode disables it again after loading a record.
    ''' </summary>
    Private Sub ClearFields()
        lblUID.Tag = -1
        lblUID.Text = "{NEW}"
        txtReasonCode.Text = ""
        txtOfficialDescription.Text = ""
        txtShortDescription.Text = ""
        cboReasonCodePaymentAction.SelectedIndex = 0
        cboReasonCodeAdjAction.SelectedIndex = 0
        ckPrintOnStatement.Checked = True
        lupTransactionCode.EditValue = ""
        lupCategoryCode1.EditValue = ""
        lupCategoryCode2.EditValue = ""
        tblReasonCodeExceptions = New DataTable
        ' With Tag at -1 the exceptions query matches REASON_CODE_UID=-1, giving an empty
        ' exception grid that still has all its columns.
        LoadExceptions()
    End Sub
    ''' <summary>
    ''' Loads the focused list row into the panel. ClearFields runs first so any field the record
    ''' leaves empty keeps its default. The SelectionChanged handler passes blnExpand False, so
    ''' moving through the list refreshes the panel without opening it.
    ''' </summary>
    Private Sub EditReasonCode(Optional ByVal blnExpand As Boolean = True)
        ClearFields()
        Dim UID As Integer = -1
        If viewReasonCodes.SelectedRowsCount > 0 Then
            UID = CInt(viewReasonCodes.GetFocusedRowCellValue("UID"))
            If UID > -1 Then
                ' Tag is set before LoadExceptions runs so the exceptions query filters by this
                ' code's UID.
                lblUID.Tag = UID
                lblUID.Text = "{EDIT}"
                Using cmdData As New SqlCommand("SELECT * FROM ERA_REASON_CODES WHERE UID = @UID", cnLocal)
                    cmdData.Parameters.AddWithValue("@UID", UID)
                    Try
                        Using sdr As SqlDataReader = cmdData.ExecuteReader
                            Do While sdr.Read
                                txtReasonCode.Text = sdr("QCODE").ToString
                                txtOfficialDescription.Text = sdr("LONG_DESCRIPTION").ToString
                                txtShortDescription.Text = sdr("Short_DESCRIPTION").ToString
                                ' Stored action integers are used directly as combo indices; for
                                ' example Adjustment_Action 3 selects the fourth item. A null
                                ' gives -1, no selection, which the save validation then refuses.
                                If IsNumeric(sdr("Payment_Action")) Then
                                    cboReasonCodePaymentAction.SelectedIndex = sdr("Payment_Action")
                                Else
                                    cboReasonCodePaymentAction.SelectedIndex = -1
                                End If

                                If IsNumeric(sdr("Adjustment_Action")) Then
                                    cboReasonCodeAdjAction.SelectedIndex = sdr("Adjustment_Action")
                                Else
                                    cboReasonCodeAdjAction.SelectedIndex = -1
                                End If
                                ' Any value other than numeric 1, null included, leaves the box
                                ' unchecked.
                                If IsNumeric(sdr("PRINT_ON_STATEMENT")) Then
                                    If sdr("PRINT_ON_STATEMENT") = 1 Then
                                        ckPrintOnStatement.Checked = True
                                    Else
                                        ckPrintOnStatement.Checked = False
                                    End If
                                Else
                                    ckPrintOnStatement.Checked = False
                                End If

                                ' The adjustment action is set above, so for indices 0 to 7 its
                                ' change handler has already pointed this lookup at the list where
                                ' the stored UID should be. A null leaves the blank from
                                ' ClearFields, while a stored -1 is numeric and is assigned even
                                ' though no UID matches it.
                                If IsNumeric(sdr("TRANSACTION_CODE")) Then
                                    lupTransactionCode.EditValue = sdr("TRANSACTION_CODE")
                                End If
                                lupCategoryCode2.EditValue = sdr("BC2")
                                lupCategoryCode1.EditValue = sdr("BC1")
                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                ' Filling the fields fires the change handlers that enable cmdSave, so it is
                ' disabled here; otherwise every load would look like an unsaved edit to the
                ' row-change prompts.
                LoadExceptions()
                cmdSave.Enabled = False
                If blnExpand Then splitERAReasonCodes.Collapsed = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the exception rows belonging to lblUID.Tag into a new table and rebinds the grid,
    ''' dropping any unsaved grid edits. The column list matches the one in
    ''' SetupReasonCodeExceptionsGridForDataEntry.
    ''' </summary>
    Private Sub LoadExceptions()
        tblReasonCodeExceptions = New DataTable("Exceptions")
        Using cmdData As New SqlCommand("SELECT UID, [PARTICIPATING],[ACCEPT_ASSIGNMENT],[PAYMENT_TYPE],[INSURANCE_CATEGORY1],[INSURANCE_CATEGORY2],[INSURANCE_CATEGORY3],[INSURANCE],[PAYMENT_ACTION],[ADJUSTMENT_ACTION],[TRANSACTION_CODE],[PRINT_ON_STATEMENT],[BC1],[BC2] FROM [ERA_REASON_EXCEPTIONS] WHERE REASON_CODE_UID=@UID", cnLocal)
            cmdData.Parameters.AddWithValue("@UID", lblUID.Tag)
            Try
                Using sdr As SqlDataReader = cmdData.ExecuteReader
                    tblReasonCodeExceptions.Load(sdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        gridExceptions.DataSource = tblReasonCodeExceptions
        viewExceptions.Columns("UID").Visible = False
        viewExceptions.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Binds the exception grid once to an empty result (REASON_CODE_UID=-1) just to create its
    ''' columns, then gives each coded column a dropdown editor so users pick from lists. The fixed
    ''' lists (Any/Yes/No, payment type, payment action, adjustment action) are built in code;
    ''' insurance categories, insurers, transaction codes and billing categories come from the
    ''' database.
    ''' </summary>
    Private Sub SetupReasonCodeExceptionsGridForDataEntry()
        'need to setup the gridview
        'need to add the repositoryitems to the gridview columns for valuelists
        tblReasonCodeExceptions = New DataTable("Exceptions")
        Using cmdData As New SqlCommand("SELECT UID, [PARTICIPATING],[ACCEPT_ASSIGNMENT],[PAYMENT_TYPE],[INSURANCE_CATEGORY1],[INSURANCE_CATEGORY2],[INSURANCE_CATEGORY3],[INSURANCE],[PAYMENT_ACTION],[ADJUSTMENT_ACTION],[TRANSACTION_CODE],[PRINT_ON_STATEMENT],[BC1],[BC2] FROM [ERA_REASON_EXCEPTIONS] WHERE REASON_CODE_UID=-1", cnLocal)
            Try
                Using sdr As SqlDataReader = cmdData.ExecuteReader
                    tblReasonCodeExceptions.Load(sdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        gridExceptions.DataSource = tblReasonCodeExceptions
        ' Upper-casing field names makes them match the upper-case names used by the column
        ' lookups below and by the SetRowCellValue and GetRowCellValue calls elsewhere.
        For Each col As GridColumn In viewExceptions.Columns
            col.FieldName = col.FieldName.ToUpper
        Next
        viewExceptions.Columns("UID").Visible = False
        viewExceptions.BestFitColumns()

        ' Shared by PARTICIPATING and ACCEPT_ASSIGNMENT: 0 shows as Any, 1 as Yes, 2 as No;
        ' InitNewRow starts new rows at 0.
        Dim dtRepYN As New DataTable
        dtRepYN.Columns.Add("ID", GetType(Integer))
        dtRepYN.Columns.Add("TEXT", GetType(String))
        dtRepYN.Rows.Add(0, "Any")
        dtRepYN.Rows.Add(1, "Yes")
        dtRepYN.Rows.Add(2, "No")

        Dim repPARTICIPATING As New RepositoryItemLookUpEdit
        repPARTICIPATING.DataSource = dtRepYN
        repPARTICIPATING.ValueMember = "ID"
        repPARTICIPATING.DisplayMember = "TEXT"
        ' The editors allow only picking from the list, with type-ahead search, and Enter takes
        ' the first matching row.
        repPARTICIPATING.TextEditStyle = TextEditStyles.DisableTextEditor
        repPARTICIPATING.SearchMode = SearchMode.AutoComplete
        repPARTICIPATING.SelectFirstRowOnEnterKey = DefaultBoolean.True
        repPARTICIPATING.NullText = ""
        gridExceptions.RepositoryItems.Add(repPARTICIPATING)
        viewExceptions.Columns("PARTICIPATING").ColumnEdit = repPARTICIPATING

        Dim repACCEPT_ASSIGNMENT As New RepositoryItemLookUpEdit
        repACCEPT_ASSIGNMENT.DataSource = dtRepYN
        repACCEPT_ASSIGNMENT.ValueMember = "ID"
        repACCEPT_ASSIGNMENT.DisplayMember = "TEXT"
        repACCEPT_ASSIGNMENT.TextEditStyle = TextEditStyles.DisableTextEditor
        repACCEPT_ASSIGNMENT.SearchMode = SearchMode.AutoComplete
        repACCEPT_ASSIGNMENT.SelectFirstRowOnEnterKey = DefaultBoolean.True
        gridExceptions.RepositoryItems.Add(repACCEPT_ASSIGNMENT)
        viewExceptions.Columns("ACCEPT_ASSIGNMENT").ColumnEdit = repACCEPT_ASSIGNMENT

        ' Payment type ids 0 to 3 show as Any, Primary, Secondary and Tertiary; new rows start at
        ' 0.
        Dim repPAYMENT_TYPE As New RepositoryItemLookUpEdit
        Dim dtPT As New DataTable
        dtPT.Columns.Add("ID", GetType(Integer))
        dtPT.Columns.Add("TEXT", GetType(String))
        dtPT.Rows.Add(0, "Any")
        dtPT.Rows.Add(1, "Primary")
        dtPT.Rows.Add(2, "Secondary")
        dtPT.Rows.Add(3, "Tertiary")
        repPAYMENT_TYPE.DataSource = dtPT
        repPAYMENT_TYPE.ValueMember = "ID"
        repPAYMENT_TYPE.DisplayMember = "TEXT"
        repPAYMENT_TYPE.TextEditStyle = TextEditStyles.DisableTextEditor
        repPAYMENT_TYPE.SearchMode = SearchMode.AutoComplete
        repPAYMENT_TYPE.SelectFirstRowOnEnterKey = DefaultBoolean.True
        gridExceptions.RepositoryItems.Add(repPAYMENT_TYPE)
        viewExceptions.Columns("PAYMENT_TYPE").ColumnEdit = repPAYMENT_TYPE

        ' Payment action ids use the same 0 to 2 numbering as the reason code's own
        ' Payment_Action, with shorter labels.
        Dim repPAYMENT_ACTION As New RepositoryItemLookUpEdit
        Dim dtPA As New DataTable
        dtPA.Columns.Add("ID", GetType(Integer))
        dtPA.Columns.Add("TEXT", GetType(String))
        dtPA.Rows.Add(0, "Full Payment")
        dtPA.Rows.Add(1, "Partial Payment")
        dtPA.Rows.Add(2, "Do Not Post")
        repPAYMENT_ACTION.DataSource = dtPA
        repPAYMENT_ACTION.ValueMember = "ID"
        repPAYMENT_ACTION.DisplayMember = "TEXT"
        repPAYMENT_ACTION.TextEditStyle = TextEditStyles.DisableTextEditor
        repPAYMENT_ACTION.SearchMode = SearchMode.AutoComplete
        repPAYMENT_ACTION.SelectFirstRowOnEnterKey = DefaultBoolean.True
        repPAYMENT_ACTION.NullText = ""
        gridExceptions.RepositoryItems.Add(repPAYMENT_ACTION)
        viewExceptions.Columns("PAYMENT_ACTION").ColumnEdit = repPAYMENT_ACTION

        ' Adjustment action ids 0 to 8 follow the reason code's Adjustment_Action numbering, so
        ' the same stored value means the same action on a code and on its exceptions.
        Dim repADJUSTMENT_ACTION As New RepositoryItemLookUpEdit
        Dim dtAA As New DataTable
        dtAA.Columns.Add("ID", GetType(Integer))
        dtAA.Columns.Add("TEXT", GetType(String))
        dtAA.Rows.Add(0, "Write Off 1")
        dtAA.Rows.Add(1, "Write Off 2")
        dtAA.Rows.Add(2, "Note Code 1")
        dtAA.Rows.Add(3, "Note Code 2")
        dtAA.Rows.Add(4, "Payment/Note 1")
        dtAA.Rows.Add(5, "Payment/Note 2")
        dtAA.Rows.Add(6, "Charge/Note 1")
        dtAA.Rows.Add(7, "Charge/Note 2")
        dtAA.Rows.Add(8, "Do Not Post")
        repADJUSTMENT_ACTION.DataSource = dtAA
        repADJUSTMENT_ACTION.ValueMember = "ID"
        repADJUSTMENT_ACTION.DisplayMember = "TEXT"
        repADJUSTMENT_ACTION.TextEditStyle = TextEditStyles.DisableTextEditor
        repADJUSTMENT_ACTION.SearchMode = SearchMode.AutoComplete
        repADJUSTMENT_ACTION.SelectFirstRowOnEnterKey = DefaultBoolean.True
        repADJUSTMENT_ACTION.NullText = ""
        gridExceptions.RepositoryItems.Add(repADJUSTMENT_ACTION)
        viewExceptions.Columns("ADJUSTMENT_ACTION").ColumnEdit = repADJUSTMENT_ACTION

        ' As New applies to each of the three names, so these are three separate editors that
        ' share the one category table below.
        Dim repINSURANCE_CATEGORY1, repINSURANCE_CATEGORY2, repINSURANCE_CATEGORY3 As New RepositoryItemLookUpEdit
        Dim dtINSCAT As New DataTable
        ' INSCAT picklist items; the three category editors store the item UID and show QCODE, and
        ' new rows start at -1.
        Using cmdData As New SqlCommand("SELECT UID, QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE='INSCAT') ORDER BY QCODE", cnLocal)
            Try
                Using sdr As SqlDataReader = cmdData.ExecuteReader
                    dtINSCAT.Load(sdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        repINSURANCE_CATEGORY1.DataSource = dtINSCAT
        repINSURANCE_CATEGORY1.ValueMember = "UID"
        repINSURANCE_CATEGORY1.DisplayMember = "QCODE"
        repINSURANCE_CATEGORY1.TextEditStyle = TextEditStyles.DisableTextEditor
        repINSURANCE_CATEGORY1.SearchMode = SearchMode.AutoComplete
        repINSURANCE_CATEGORY1.AllowNullInput = DefaultBoolean.[True]
        repINSURANCE_CATEGORY1.SelectFirstRowOnEnterKey = DefaultBoolean.True
        repINSURANCE_CATEGORY1.NullText = ""
        gridExceptions.RepositoryItems.Add(repINSURANCE_CATEGORY1)
        viewExceptions.Columns("INSURANCE_CATEGORY1").ColumnEdit = repINSURANCE_CATEGORY1

        repINSURANCE_CATEGORY2.DataSource = dtINSCAT
        repINSURANCE_CATEGORY2.ValueMember = "UID"
        repINSURANCE_CATEGORY2.DisplayMember = "QCODE"
        repINSURANCE_CATEGORY2.TextEditStyle = TextEditStyles.DisableTextEditor
        repINSURANCE_CATEGORY2.SearchMode = SearchMode.AutoComplete
        repINSURANCE_CATEGORY2.AllowNullInput = DefaultBoolean.[True]
        repINSURANCE_CATEGORY2.SelectFirstRowOnEnterKey = DefaultBoolean.True
        repINSURANCE_CATEGORY2.NullText = ""
        gridExceptions.RepositoryItems.Add(repINSURANCE_CATEGORY2)
        viewExceptions.Columns("INSURANCE_CATEGORY2").ColumnEdit = repINSURANCE_CATEGORY2

        repINSURANCE_CATEGORY3.DataSource = dtINSCAT
        repINSURANCE_CATEGORY3.ValueMember = "UID"
        repINSURANCE_CATEGORY3.DisplayMember = "QCODE"
        repINSURANCE_CATEGORY3.TextEditStyle = TextEditStyles.DisableTextEditor
        repINSURANCE_CATEGORY3.SearchMode = SearchMode.AutoComplete
        repINSURANCE_CATEGORY3.AllowNullInput = DefaultBoolean.[True]
        repINSURANCE_CATEGORY3.SelectFirstRowOnEnterKey = DefaultBoolean.True
        repINSURANCE_CATEGORY3.NullText = ""
        gridExceptions.RepositoryItems.Add(repINSURANCE_CATEGORY3)
        viewExceptions.Columns("INSURANCE_CATEGORY3").ColumnEdit = repINSURANCE_CATEGORY3

        Dim repINSURANCE As New RepositoryItemLookUpEdit
        Dim dtINS As New DataTable
        ' Insurers for the INSURANCE column, stored by UID and shown by QCODE.
        Using cmdData As New SqlCommand("SELECT UID, QCODE, NAME FROM INSURANCE ORDER BY QCODE", cnLocal)
            Try
                Using sdr As SqlDataReader = cmdData.ExecuteReader
                    dtINS.Load(sdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        repINSURANCE.DataSource = dtINS
        repINSURANCE.ValueMember = "UID"
        repINSURANCE.DisplayMember = "QCODE"
        repINSURANCE.TextEditStyle = TextEditStyles.DisableTextEditor
        repINSURANCE.SearchMode = SearchMode.AutoComplete
        repINSURANCE.AllowNullInput = DefaultBoolean.[True]
        repINSURANCE.SelectFirstRowOnEnterKey = DefaultBoolean.True
        repINSURANCE.NullText = ""
        gridExceptions.RepositoryItems.Add(repINSURANCE)
        viewExceptions.Columns("INSURANCE").ColumnEdit = repINSURANCE

        Dim repTRANSACTION_CODE As New RepositoryItemLookUpEdit
        Dim dtTrCode As New DataTable
        ' Exception rows may pick either a note ('N') or a write-off ('I') code; unlike the panel,
        ' nothing here ties the choice to the row's adjustment action.
        Using cmdData As New SqlCommand("SELECT UID, QCODE, DESCRIPTION FROM TRANSACTION_CODE WHERE CODE_TYPE IN ('N', 'I') ORDER BY QCODE", cnLocal)
            Try
                Using sdr As SqlDataReader = cmdData.ExecuteReader
                    dtTrCode.Load(sdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        repTRANSACTION_CODE.DataSource = dtTrCode
        repTRANSACTION_CODE.ValueMember = "UID"
        repTRANSACTION_CODE.DisplayMember = "QCODE"
        repTRANSACTION_CODE.TextEditStyle = TextEditStyles.DisableTextEditor
        repTRANSACTION_CODE.SearchMode = SearchMode.AutoComplete
        repTRANSACTION_CODE.AllowNullInput = DefaultBoolean.[True]
        repTRANSACTION_CODE.SelectFirstRowOnEnterKey = DefaultBoolean.True
        repTRANSACTION_CODE.NullText = ""
        gridExceptions.RepositoryItems.Add(repTRANSACTION_CODE)
        viewExceptions.Columns("TRANSACTION_CODE").ColumnEdit = repTRANSACTION_CODE

        Dim repBC1 As New RepositoryItemLookUpEdit
        ' Reuses the billing category table from LoadBillingCategoryCodes, which is why that load
        ' must run first.
        repBC1.DataSource = tblBillCat1
        repBC1.ValueMember = "QCODE"
        repBC1.DisplayMember = "QCODE"
        repBC1.TextEditStyle = TextEditStyles.DisableTextEditor
        repBC1.SearchMode = SearchMode.AutoComplete
        repBC1.AllowNullInput = DefaultBoolean.[True]
        repBC1.SelectFirstRowOnEnterKey = DefaultBoolean.True
        repBC1.NullText = ""
        gridExceptions.RepositoryItems.Add(repBC1)
        viewExceptions.Columns("BC1").ColumnEdit = repBC1

        Dim repBC2 As New RepositoryItemLookUpEdit
        repBC2.DataSource = tblBillCat2
        repBC2.ValueMember = "QCODE"
        repBC2.DisplayMember = "QCODE"
        repBC2.TextEditStyle = TextEditStyles.DisableTextEditor
        repBC2.SearchMode = SearchMode.AutoComplete
        repBC2.AllowNullInput = DefaultBoolean.[True]
        repBC2.SelectFirstRowOnEnterKey = DefaultBoolean.True
        repBC2.NullText = ""
        gridExceptions.RepositoryItems.Add(repBC2)
        viewExceptions.Columns("BC2").ColumnEdit = repBC2

        ' Same 1/0 check mapping as the list grid's Print_On_Statement column.
        Dim rci As New RepositoryItemCheckEdit
        rci.ValueChecked = CByte(1)
        rci.ValueUnchecked = CByte(0)
        rci.AllowGrayed = False
        rci.NullStyle = StyleIndeterminate.Unchecked
        gridExceptions.RepositoryItems.Add(rci)
        viewExceptions.Columns("PRINT_ON_STATEMENT").ColumnEdit = rci

    End Sub

    ''' <summary>
    ''' Shows the meaning of the group prefix: for example 'PR-1' gives Patient Responsibility. The
    ''' match is case-sensitive, so 'pr-1' or a code without one of the five prefixes clears the
    ''' definition. Any edit also enables saving.
    ''' </summary>
    Private Sub txtReasonCode_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReasonCode.EditValueChanged
        If (txtReasonCode.EditValue).ToString.StartsWith("CO-") Then
            txtGroupCodeDefinition.Text = "Contractual Obligation"
        ElseIf (txtReasonCode.EditValue).ToString.StartsWith("CR-") Then
            txtGroupCodeDefinition.Text = "Correction and Reversals"
        ElseIf (txtReasonCode.EditValue).ToString.StartsWith("OA-") Then
            txtGroupCodeDefinition.Text = "Other adjustments"
        ElseIf (txtReasonCode.EditValue).ToString.StartsWith("PI-") Then
            txtGroupCodeDefinition.Text = "Payor Initiated Reductions"
        ElseIf (txtReasonCode.EditValue).ToString.StartsWith("PR-") Then
            txtGroupCodeDefinition.Text = "Patient Responsibility"
        Else
            txtGroupCodeDefinition.Text = ""
        End If
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Only hides the panel; field values and cmdSave.Enabled stay as they are, and since the
        ' row-change prompts check Collapsed they stay silent until it is reopened.
        splitERAReasonCodes.Collapsed = True
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveReasonCodeDetails()
    End Sub

    ''' <summary>
    ''' Validates the panel, then inserts or updates the code. Each validation failure returns
    ''' before cmdSave is disabled at the end, which is how the row-change handlers tell a refused
    ''' save from a finished one.
    ''' </summary>
    Private Sub SaveReasonCodeDetails()
        ' Validation compares the lookup's displayed text with QCODE, not the stored UID. For
        ' example, adjustment action 'Note Code 1' (index 2) with a code found only in the 'I'
        ' list is refused.
        If lupTransactionCode.Text <> "" Then
            'need to validate the transaction code
            Select Case cboReasonCodeAdjAction.SelectedIndex
                Case 0, 1
                    'look for trancode in InsAdj list
                    If tblInsAdj.AsEnumerable.Any(Function(row) row.Field(Of String)("QCODE") = lupTransactionCode.Text) Then
                        'All is good. Can continue
                    Else
                        MsgBox("The value you have entered for the transaction code is not of type 'Insurance Write Off'. Please correct the value before saving", MsgBoxStyle.OkOnly, "Invalid Transaction Code Type")
                        Return
                    End If
                Case 2, 3, 4, 5, 6, 7
                    'look for trancode in Note list
                    If tblNoteCodes.AsEnumerable.Any(Function(row) row.Field(Of String)("QCODE") = lupTransactionCode.Text) Then
                        'All is good. Can continue
                    Else
                        MsgBox("The value you have entered for the transaction code is not of type 'Note'. Please correct the value before saving", MsgBoxStyle.OkOnly, "Invalid Transaction Code Type")
                        Return
                    End If
                ' Index 8 and no selection fall here: a transaction code is accepted only if its
                ' text is a note code.
                Case Else
                    If tblNoteCodes.AsEnumerable.Any(Function(row) row.Field(Of String)("QCODE") = lupTransactionCode.Text) Then
                        'All is good. Can continue
                    Else
                        MsgBox("The value you have entered for the transaction code is not appropriate if the adjustment action does not use either a note code or a write off code.", MsgBoxStyle.OkOnly, "Invalid Transaction Code Type")
                        Return
                    End If
            End Select
        End If
        'all fields need filled out or we get error

        If txtReasonCode.EditValue = "" Then
            MsgBox("Please enter a value for the reason code", MsgBoxStyle.OkOnly, "Some Fields are Still Missing Information")
            txtReasonCode.Focus()
            Return
        ElseIf txtOfficialDescription.EditValue = "" Then
            MsgBox("Please enter a value for the official description. These are used for EOBs.", MsgBoxStyle.OkOnly, "Some Fields are Still Missing Information")
            txtOfficialDescription.Focus()
            Return
        ElseIf txtShortDescription.EditValue = "" Then
            MsgBox("Please enter a value for the short description. These are used for note fields.", MsgBoxStyle.OkOnly, "Some Fields are Still Missing Information")
            txtShortDescription.Focus()
            Return
        ElseIf txtReasonCode.EditValue = "" Then
            MsgBox("Please enter a value for the reason code", MsgBoxStyle.OkOnly, "Some Fields are Still Missing Information")
            txtReasonCode.Focus()
            Return
        ElseIf cboReasonCodePaymentAction.SelectedIndex < 0 Then
            MsgBox("Please select a payment action.", MsgBoxStyle.OkOnly, "Some Fields are Still Missing Information")
            cboReasonCodePaymentAction.Focus()
            Return
        ElseIf cboReasonCodeAdjAction.SelectedIndex < 0 Then
            MsgBox("Please select an adjustment action.", MsgBoxStyle.OkOnly, "Some Fields are Still Missing Information")
            cboReasonCodeAdjAction.Focus()
            Return

        End If

        ' The Tag picks the statement: -1 inserts and returns the new identity through
        ' SCOPE_IDENTITY, any other numeric tag updates that row, and a non-numeric tag saves
        ' nothing.
        Dim sql As String
        If lblUID.Tag = -1 Then
            sql = "INSERT INTO [ERA_REASON_CODES] ([QCODE],[Long_Description],[Short_Description],[Payment_Action],[Adjustment_Action],[Transaction_Code],[Print_On_Statement],[BC1],[BC2]) "
            sql &= " VALUES (@Remark_Code,@Long_Description,@Short_Description,@Payment_Action,@Adjustment_Action,@Transaction_Code,@Print_On_Statement,@BC1,@BC2); SELECT SCOPE_IDENTITY() "
        ElseIf IsNumeric(lblUID.Tag) Then
            sql = "UPDATE [ERA_REASON_CODES] SET [QCODE] = @Remark_Code,[Long_Description] = @Long_Description,[Short_Description] = @Short_Description"
            sql &= ",[Payment_Action] = @Payment_Action,[Adjustment_Action] = @Adjustment_Action,[Transaction_Code] = @Transaction_Code,[Print_On_Statement] = @Print_On_Statement"
            sql &= ",[BC1] = @BC1,[BC2] = @BC2 WHERE UID=@UID"
        Else
            Return
        End If
        Using cmdData As New SqlCommand(sql, cnLocal)
            ' The reason code text goes into the QCODE column.
            cmdData.Parameters.AddWithValue("@REMARK_CODE", txtReasonCode.EditValue)
            cmdData.Parameters.AddWithValue("@Long_Description", txtOfficialDescription.EditValue)
            cmdData.Parameters.AddWithValue("@Short_Description", txtShortDescription.EditValue)
            cmdData.Parameters.AddWithValue("@Payment_Action", cboReasonCodePaymentAction.SelectedIndex)
            cmdData.Parameters.AddWithValue("@Adjustment_Action", cboReasonCodeAdjAction.SelectedIndex)
            ' A blank lookup stores -1, which the list query's left join shows as an empty
            ' transaction code.
            If IsNumeric(lupTransactionCode.EditValue) Then
                cmdData.Parameters.AddWithValue("@Transaction_Code", lupTransactionCode.EditValue)
            Else
                cmdData.Parameters.AddWithValue("@Transaction_Code", -1)
            End If
            ' Stored as 1 or 0 to match the byte values the grid check editors map.
            If ckPrintOnStatement.Checked = True Then
                cmdData.Parameters.AddWithValue("@Print_On_Statement", 1)
            Else
                cmdData.Parameters.AddWithValue("@Print_On_Statement", 0)
            End If
            ' The category lookups store the picked QCODE, or the '' that ClearFields sets when
            ' none was picked.
            cmdData.Parameters.AddWithValue("@BC1", lupCategoryCode1.EditValue)
            cmdData.Parameters.AddWithValue("@BC2", lupCategoryCode2.EditValue)
            ' Only the update uses @UID, so inserts leave it off.
            If lblUID.Tag > -1 Then
                cmdData.Parameters.AddWithValue("@UID", lblUID.Tag)
            End If

            Try
                If lblUID.Tag = -1 Then
                    ' The new code's UID is read back into the tag, and the exceptions added
                    ' before this first save are stored under it.
                    lblUID.Tag = CInt(cmdData.ExecuteScalar())
                    lblUID.Text = "{EDIT}"
                    cmdSaveExceptions_Click(cmdSaveExceptions, EventArgs.Empty)
                Else
                    cmdData.ExecuteNonQuery()
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' After either path the panel closes and the list reloads, so the new or changed code
        ' appears in its QCODE order.
        cmdSave.Enabled = False
        splitERAReasonCodes.Collapsed = True
        LoadReasonCodes()

    End Sub
    ''' <summary>
    ''' Keeps the transaction code lookup on the list that matches the adjustment action: write-offs
    ''' (0, 1) use type 'I', note-based actions (2 to 7) use type 'N', and Do Not Post or no
    ''' selection disables the field but leaves its value and source as they were.
    ''' </summary>
    Private Sub cboAdjAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboReasonCodeAdjAction.SelectedIndexChanged
        Select Case cboReasonCodeAdjAction.SelectedIndex
            Case 0, 1
                lupTransactionCode.Properties.DataSource = tblInsAdj
                lciPreferredTransactionCode.Enabled = True
            Case 2, 3, 4, 5, 6, 7
                lupTransactionCode.Properties.DataSource = tblNoteCodes
                lciPreferredTransactionCode.Enabled = True
            Case Else
                lciPreferredTransactionCode.Enabled = False
        End Select
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Deletes the focused code by UID after confirmation, then reloads the list; this handler
    ''' sends no delete for the code's exception rows.
    ''' </summary>
    Private Sub cmdDeleteReasonCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteReasonCode.Click
        If viewReasonCodes.SelectedRowsCount > 0 Then
            If MsgBox("Are you sure you wish to delete this reason code: " & viewReasonCodes.GetFocusedRowCellValue("QCODE"), MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.DefaultButton3, "Confirm Delete Reason Code") = MsgBoxResult.Yes Then
                Using cmdDel As New SqlCommand("DELETE FROM ERA_REASON_CODES WHERE UID=@UID", cnLocal)
                    cmdDel.Parameters.AddWithValue("@UID", viewReasonCodes.GetFocusedRowCellValue("UID"))
                    Try
                        cmdDel.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                LoadReasonCodes()
            End If

        End If
    End Sub

    Private Sub gridReasonCodes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridReasonCodes.DoubleClick
        ' Opens the panel on the double-clicked row; EditReasonCode's default blnExpand is True.
        If viewReasonCodes.SelectedRowsCount > 0 Then
            EditReasonCode()
        End If
    End Sub

    ''' <summary>
    ''' Runs before the list selection moves while the panel is open with unsaved edits. Yes tries
    ''' to save and keeps the selection if the save was refused (cmdSave still enabled); No lets the
    ''' move go ahead, after which SelectionChanged reloads the panel and the edits are lost; Cancel
    ''' keeps the selection.
    ''' </summary>
    Private Sub viewReasonCodes_SelectionChanging(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangingEventArgs) Handles viewReasonCodes.SelectionChanging
        If Not splitERAReasonCodes.Collapsed And cmdSave.Enabled = True Then
            Select Case MsgBox("You have unsaved changes in the edit window. Would you like to save those first?", MsgBoxStyle.YesNoCancel, "Save Changes Before Changing Rows?")
                Case MsgBoxResult.Yes
                    SaveReasonCodeDetails()
                    If cmdSave.Enabled = True Then
                        e.Cancel = True
                    End If
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Each selection change reloads the panel from the newly focused row without opening it, so
    ''' panel contents always follow the list.
    ''' </summary>
    Private Sub viewReasonCodes_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles viewReasonCodes.SelectionChanged
        EditReasonCode(False)
    End Sub

    ''' <summary>
    ''' Same prompt when focus leaves a row; setting e.Allow False keeps focus on the current row.
    ''' </summary>
    Private Sub viewReasonCodes_BeforeLeaveRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowAllowEventArgs) Handles viewReasonCodes.BeforeLeaveRow
        If Not splitERAReasonCodes.Collapsed And cmdSave.Enabled = True Then
            Select Case MsgBox("You have unsaved changes in the edit window. Would you like to save those first?", MsgBoxStyle.YesNoCancel, "Save Changes Before Changing Rows?")
                Case MsgBoxResult.Yes
                    SaveReasonCodeDetails()
                    If cmdSave.Enabled = True Then
                        e.Allow = False
                    End If
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    e.Allow = False
            End Select
        End If
    End Sub

#End Region

#Region "Exceptions"
    Private Sub cmdAddException_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddException.Click
        ' AddNewRow raises InitNewRow, which fills the new row's defaults.
        viewExceptions.AddNewRow()
    End Sub

    ''' <summary>
    ''' Defaults for a new exception: UID -1 marks it for insert in cmdSaveExceptions_Click, the
    ''' flag and action columns start at 0 (Any, Full Payment, Write Off 1), the lookup columns at
    ''' -1 or '' for none, and print on statement at 1.
    ''' </summary>
    Private Sub viewExceptions_InitNewRow(sender As Object, e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles viewExceptions.InitNewRow
        Dim vw As GridView = TryCast(sender, GridView)
        vw.SetRowCellValue(e.RowHandle, "UID", -1)
        vw.SetRowCellValue(e.RowHandle, "PARTICIPATING", 0)
        vw.SetRowCellValue(e.RowHandle, "ACCEPT_ASSIGNMENT", 0)
        vw.SetRowCellValue(e.RowHandle, "PAYMENT_TYPE", 0)
        vw.SetRowCellValue(e.RowHandle, "INSURANCE_CATEGORY1", -1)
        vw.SetRowCellValue(e.RowHandle, "INSURANCE_CATEGORY2", -1)
        vw.SetRowCellValue(e.RowHandle, "INSURANCE_CATEGORY3", -1)
        vw.SetRowCellValue(e.RowHandle, "INSURANCE", -1)
        vw.SetRowCellValue(e.RowHandle, "PAYMENT_ACTION", 0)
        vw.SetRowCellValue(e.RowHandle, "ADJUSTMENT_ACTION", 0)
        vw.SetRowCellValue(e.RowHandle, "TRANSACTION_CODE", -1)
        vw.SetRowCellValue(e.RowHandle, "PRINT_ON_STATEMENT", 1)
        vw.SetRowCellValue(e.RowHandle, "BC1", "")
        vw.SetRowCellValue(e.RowHandle, "BC2", "")
    End Sub

    Private Sub viewExceptions_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles viewExceptions.CellValueChanged
        ' Any grid edit enables the exception save button, subject to blnCanSave.
        cmdSaveExceptions.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' The new-item row has no database row, so it is skipped. Other rows are deleted by UID after
    ''' confirmation, then the grid is reloaded from the database, which also drops unsaved edits in
    ''' other rows.
    ''' </summary>
    Private Sub cmdDeleteException_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteException.Click
        If viewExceptions.SelectedRowsCount > 0 Then
            If Not viewExceptions.IsNewItemRow(viewExceptions.FocusedRowHandle) Then
                If MsgBox("Are you sure you wish to delete the exception on row " & CStr(viewExceptions.FocusedRowHandle + 1) & "?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.DefaultButton3, "Confirm Delete Exception") = MsgBoxResult.Yes Then
                    Using cmdDel As New SqlCommand("DELETE FROM ERA_REASON_EXCEPTIONS WHERE UID=@UID", cnLocal)
                        cmdDel.Parameters.AddWithValue("@UID", viewExceptions.GetFocusedRowCellValue("UID"))
                        Try
                            cmdDel.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using
                    LoadExceptions()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Writes every grid row to the database. UpdateCurrentRow first commits the cell being edited
    ''' so its value is read below.
    ''' </summary>
    Private Sub cmdSaveExceptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveExceptions.Click
        viewExceptions.UpdateCurrentRow()
        ' A new code has no UID yet: its rows stay in the grid until the code's first save
        ' stores them under the UID it reads back.
        If lblUID.Tag = -1 Then Exit Sub
        If viewExceptions.RowCount > 0 Then
            Dim sql As String
            For x As Integer = 0 To (viewExceptions.RowCount - 1)
                ' A UID above 0 updates that row and anything else inserts it; for example a
                ' loaded row with UID 57 is updated and a new row with -1 is inserted. Both
                ' statements get every parameter, but only the insert uses @REASON_CODE_UID and
                ' only the update uses @UID.
                If CInt(viewExceptions.GetRowCellValue(x, "UID")) > 0 Then
                    sql = "UPDATE [dbo].[ERA_REASON_EXCEPTIONS]  SET [PARTICIPATING] = @PARTICIPATING,[ACCEPT_ASSIGNMENT] = @ACCEPT_ASSIGNMENT,[PAYMENT_TYPE] = @PAYMENT_TYPE ,[INSURANCE_CATEGORY1] = @INSURANCE_CATEGORY1"
                    sql &= ",[INSURANCE_CATEGORY2] = @INSURANCE_CATEGORY2,[INSURANCE_CATEGORY3] = @INSURANCE_CATEGORY3,[INSURANCE] = @INSURANCE,[PAYMENT_ACTION] = @PAYMENT_ACTION,[ADJUSTMENT_ACTION] = @ADJUSTMENT_ACTION"
                    sql &= ",[TRANSACTION_CODE] = @TRANSACTION_CODE,[PRINT_ON_STATEMENT] = @PRINT_ON_STATEMENT,[BC1] = @BC1,[BC2] = @BC2 WHERE UID=@UID"
                Else
                    sql = "INSERT INTO [ERA_REASON_EXCEPTIONS] ([REASON_CODE_UID],[PARTICIPATING],[ACCEPT_ASSIGNMENT],[PAYMENT_TYPE],[INSURANCE_CATEGORY1],[INSURANCE_CATEGORY2],[INSURANCE_CATEGORY3]"
                    sql &= ",[INSURANCE],[PAYMENT_ACTION],[ADJUSTMENT_ACTION],[TRANSACTION_CODE],[PRINT_ON_STATEMENT],[BC1],[BC2]) VALUES"
                    sql &= "(@REASON_CODE_UID,@PARTICIPATING,@ACCEPT_ASSIGNMENT,@PAYMENT_TYPE,@INSURANCE_CATEGORY1,@INSURANCE_CATEGORY2,@INSURANCE_CATEGORY3"
                    sql &= ",@INSURANCE,@PAYMENT_ACTION,@ADJUSTMENT_ACTION,@TRANSACTION_CODE,@PRINT_ON_STATEMENT,@BC1,@BC2)"
                End If
                Using cmdData As New SqlCommand(sql, cnLocal)
                    cmdData.Parameters.AddWithValue("@REASON_CODE_UID", lblUID.Tag)
                    cmdData.Parameters.AddWithValue("@PARTICIPATING", viewExceptions.GetRowCellValue(x, "PARTICIPATING"))
                    cmdData.Parameters.AddWithValue("@ACCEPT_ASSIGNMENT", viewExceptions.GetRowCellValue(x, "ACCEPT_ASSIGNMENT"))
                    cmdData.Parameters.AddWithValue("@PAYMENT_TYPE", viewExceptions.GetRowCellValue(x, "PAYMENT_TYPE"))
                    cmdData.Parameters.AddWithValue("@INSURANCE_CATEGORY1", viewExceptions.GetRowCellValue(x, "INSURANCE_CATEGORY1"))
                    cmdData.Parameters.AddWithValue("@INSURANCE_CATEGORY2", viewExceptions.GetRowCellValue(x, "INSURANCE_CATEGORY2"))
                    cmdData.Parameters.AddWithValue("@INSURANCE_CATEGORY3", viewExceptions.GetRowCellValue(x, "INSURANCE_CATEGORY3"))
                    cmdData.Parameters.AddWithValue("@INSURANCE", viewExceptions.GetRowCellValue(x, "INSURANCE"))
                    cmdData.Parameters.AddWithValue("@PAYMENT_ACTION", viewExceptions.GetRowCellValue(x, "PAYMENT_ACTION"))
                    cmdData.Parameters.AddWithValue("@ADJUSTMENT_ACTION", viewExceptions.GetRowCellValue(x, "ADJUSTMENT_ACTION"))
                    cmdData.Parameters.AddWithValue("@TRANSACTION_CODE", viewExceptions.GetRowCellValue(x, "TRANSACTION_CODE"))
                    cmdData.Parameters.AddWithValue("@PRINT_ON_STATEMENT", viewExceptions.GetRowCellValue(x, "PRINT_ON_STATEMENT"))
                    cmdData.Parameters.AddWithValue("@BC1", viewExceptions.GetRowCellValue(x, "BC1"))
                    cmdData.Parameters.AddWithValue("@BC2", viewExceptions.GetRowCellValue(x, "BC2"))
                    cmdData.Parameters.AddWithValue("@UID", viewExceptions.GetRowCellValue(x, "UID"))
                    Try
                        cmdData.ExecuteNonQuery()
                    Catch ex As Exception
                        ' A failed row is reported and the loop goes on with the next row.
                        MsgBox(ex.Message)
                    End Try
                End Using
            Next
            ' Reloading gives the inserted rows their UIDs, so a later save updates them.
            LoadExceptions()
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Each panel edit enables cmdSave, which the row-change prompts read as unsaved changes; these
    ''' handlers also fire when EditReasonCode fills the fields, which is why it disables cmdSave
    ''' afterwards.
    ''' </summary>
    Private Sub txtShortDescription_EditValueChanged(sender As Object, e As EventArgs) Handles txtShortDescription.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub txtOfficialDescription_EditValueChanged(sender As Object, e As EventArgs) Handles txtOfficialDescription.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cboReasonCodePaymentAction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReasonCodePaymentAction.SelectedIndexChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupTransactionCode_EditValueChanged(sender As Object, e As EventArgs) Handles lupTransactionCode.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Covers the first billing category lookup; the second has its own handler below.
    ''' </summary>
    Private Sub lupCategoryCode_EditValueChanged(sender As Object, e As EventArgs) Handles lupCategoryCode1.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Handles the second billing category lookup the same way.
    ''' </summary>
    Private Sub lupAR_EditValueChanged(sender As Object, e As EventArgs) Handles lupCategoryCode2.EditValueChanged
        cmdSave.Enabled = blnCanSave
    End Sub
End Class
