' Loads the lookup and reference data behind an ERA auto-posting form and binds each result to its
' grid, lookup editor or menu. The data covered is billing category picklists, posting history,
' ERA report choices, patients, a patient's bills and the claim lines of the active payment row.
' Each loader reads through cnLocal into a fresh DataTable, shows a message box if the query
' fails, and then binds whatever was loaded. LoadPostReports must run before LoadUserSettings,
' which checks the UIDs it collects. LoadBillingLookupTable depends on the patient chosen in the
' lupPatient lookup.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel

Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    'VARIABLES FOR TAB 1

    'Tab 2 variables
    ' Load Bill Categories for Payments (so that Bill Posting == Manual Posting)
    Public Sub LoadCategoryLookups(Optional ByVal sInsertQCODE As String = "", Optional ByVal iRowVisibleIndex As Integer = -1, Optional ByVal iWhichCategory As Integer = -1)
        ' Both category tables are rebuilt on every call. The optional arguments let a caller
        ' write a code into a grid cell after the reload; for example, ("XYZ", 3, 2) puts XYZ into
        ' CATEGORY2 of the row at visible index 3.
        tblBillCat1 = New DataTable("BILLING_CATEGORY1")
        ' The subquery finds the picklist header whose QCODE is BILLCAT1, and its items are listed
        ' in QCODE order.
        Using SqlCommand As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE='BILLCAT1') ORDER BY QCODE", cnLocal)
            Try
                Using SQLReader As SqlDataReader = SqlCommand.ExecuteReader
                    tblBillCat1.Load(SQLReader)
                End Using
            Catch exSQL As Exception
                ' On failure the table keeps any rows already loaded, and binding below still
                ' runs.
                MsgBox(exSQL.Message)
            End Try
        End Using

        ' DataSource is Nothing only on the first call, so the editor setup and event wiring
        ' happen once. Later calls just rebind, which avoids attaching the same handlers again and
        ' firing each event twice.
        If lupBillCat1.DataSource Is Nothing Then
            With lupBillCat1
                .DataSource = tblBillCat1
                ' Display and value are both QCODE, so the grid cell stores the code itself, and
                ' typed text is forced to upper case before matching.
                .DisplayMember = "QCODE"
                .ValueMember = "QCODE"
                .CharacterCasing = CharacterCasing.Upper
                .NullText = ""
                .TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
                .AllowMouseWheel = False
                .SelectFirstRowOnEnterKey = True
                .SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
                .BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            End With
            AddHandler lupBillCat1.EditValueChanged, AddressOf lupBillCat1_EditValueChanged
            AddHandler lupBillCat1.PopupFilter, AddressOf lupBillCat1_PopupFilter
            AddHandler lupBillCat1.KeyDown, AddressOf lupBillCat1_KeyDown
            AddHandler lupBillCat1.CloseUp, AddressOf lupBillCat1_CloseUp
            AddHandler lupBillCat1.QueryPopUp, AddressOf lupBillCat1_QueryPopUp
            ' ProcessNewValue is raised when typed text matches no list entry, giving the handler
            ' a chance to accept it.
            AddHandler lupBillCat1.ProcessNewValue, AddressOf lupBillCat1_ProcessNewValue


            ' Setting the column's ColumnEdit makes every CATEGORY1 cell edit through this lookup.
            viewPaymentDetails.Columns("CATEGORY1").ColumnEdit = lupBillCat1
        Else
            lupBillCat1.DataSource = tblBillCat1
        End If


        tblBillCat2 = New DataTable("BILLING_CATEGORY2")
        Using SqlCommand As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE='BILLCAT2') ORDER BY QCODE", cnLocal)
            Try
                Using SQLReader As SqlDataReader = SqlCommand.ExecuteReader
                    tblBillCat2.Load(SQLReader)
                End Using
            Catch exSQL As Exception
                MsgBox(exSQL.Message)
            End Try
        End Using

        ' Same one-time setup as for category 1, wired to the CATEGORY2 column.
        If lupBillCat2.DataSource Is Nothing Then
            With lupBillCat2
                .DataSource = tblBillCat2
                .DisplayMember = "QCODE"
                .ValueMember = "QCODE"
                .CharacterCasing = CharacterCasing.Upper
                .NullText = ""
                .TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
                .AllowMouseWheel = False
                .SelectFirstRowOnEnterKey = True
                .SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
                .BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
            End With

            AddHandler lupBillCat2.EditValueChanged, AddressOf lupBillCat2_EditValueChanged
            AddHandler lupBillCat2.PopupFilter, AddressOf lupBillCat2_PopupFilter
            AddHandler lupBillCat2.KeyDown, AddressOf lupBillCat2_KeyDown
            AddHandler lupBillCat2.CloseUp, AddressOf lupBillCat2_CloseUp
            AddHandler lupBillCat2.QueryPopUp, AddressOf lupBillCat2_QueryPopUp
            AddHandler lupBillCat2.ProcessNewValue, AddressOf lupBillCat2_ProcessNewValue


            viewPaymentDetails.Columns("CATEGORY2").ColumnEdit = lupBillCat2
        Else
            lupBillCat1.DataSource = tblBillCat1
            lupBillCat2.DataSource = tblBillCat2
        End If

        ' A cell is written only when a code and a row index are both given, and only if the row
        ' handle is valid. Any iWhichCategory other than 1 or 2 writes nothing.
        If sInsertQCODE <> "" Then
            If iRowVisibleIndex > -1 Then
                ' The visible index is converted to a row handle because sorting or grouping can
                ' make the two differ.
                Dim iRowHandle As Integer = viewPaymentDetails.GetRowHandle(iRowVisibleIndex)
                If viewPaymentDetails.IsValidRowHandle(iRowHandle) Then
                    If iWhichCategory = 2 Then
                        viewPaymentDetails.SetRowCellValue(iRowHandle, viewPaymentDetails.Columns("CATEGORY2"), sInsertQCODE)
                    ElseIf iWhichCategory = 1 Then
                        viewPaymentDetails.SetRowCellValue(iRowHandle, viewPaymentDetails.Columns("CATEGORY1"), sInsertQCODE)
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads every posting history row. PopulateColumns rebuilds the grid columns from the table,
    ''' so the column names used below must match columns of ERA_POST_HISTORY.
    ''' </summary>
    Private Sub LoadPostHistory()
        tblPostHx = New DataTable("ERA_POST_HISTORY")
        Using SqlCommand As New SqlCommand("SELECT * FROM ERA_POST_HISTORY", cnLocal)
            Try
                Using SQLReader As SqlDataReader = SqlCommand.ExecuteReader
                    tblPostHx.Load(SQLReader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        GridPostHistory.DataSource = tblPostHx

        viewPostHistory.PopulateColumns()
        viewPostHistory.Columns("ERA_UID").Visible = False
        viewPostHistory.Columns("Posted_On").OptionsColumn.AllowFocus = False
        viewPostHistory.Columns("Posted_By").OptionsColumn.AllowFocus = False
        viewPostHistory.Columns("UNPOSTED_ON").Visible = False
        viewPostHistory.Columns("UNPOSTED_BY").Visible = False
        viewPostHistory.Columns("Check_Amount").DisplayFormat.FormatType = FormatType.Numeric
        ' "c2" shows currency with two decimals in the current culture.
        viewPostHistory.Columns("Check_Amount").DisplayFormat.FormatString = "c2"
        viewPostHistory.Columns("Payment_Amount").DisplayFormat.FormatType = FormatType.Numeric
        viewPostHistory.Columns("Payment_Amount").DisplayFormat.FormatString = "c2"
        viewPostHistory.Columns("Adjustment_Amount").DisplayFormat.FormatType = FormatType.Numeric
        viewPostHistory.Columns("Adjustment_Amount").DisplayFormat.FormatString = "c2"
        viewPostHistory.Columns("Posted_On").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        viewPostHistory.Columns("Posted_On").DisplayFormat.FormatString = "G"
        viewPostHistory.BestFitColumns()

        ' The filter limits the view to rows posted today by the current user, although the whole
        ' table stays loaded. Doubling quotes keeps the criteria string valid when a user name
        ' contains an apostrophe.
        viewPostHistory.ActiveFilterString = "[Posted_On] IsThisDay() And [Posted_By] = '" & frmMain2.lblCurrentUser.Text.Replace("'", "''") & "'"

    End Sub

    ''' <summary>
    ''' Rebuilds the print-report menu from report headers available to ERAs, newest modified first.
    ''' </summary>
    Private Sub LoadPostReports()

        PopupMenuForPostReports.ItemLinks.Clear()

        Dim barItem As BarButtonItem
        lstPostReportUIDs = New List(Of Integer)

        Using SqlCommand As New SqlCommand("SELECT UID, NAME, Availability FROM REPORT_HEADER WHERE AVAILABILITY IN ('ERAs') ORDER BY MODIFIED_ON DESC", cnLocal)
            Try
                Using SQLReader As SqlDataReader = SqlCommand.ExecuteReader
                    While SQLReader.Read
                        barItem = New BarButtonItem()
                        barItem.Caption = SQLReader(1).ToString
                        ' The Tag holds the UID as text, so a menu click can identify the report.
                        ' The UID is also added to lstPostReportUIDs for LoadUserSettings to
                        ' check.
                        barItem.Tag = SQLReader(0).ToString
                        lstPostReportUIDs.Add(SQLReader(0))
                        ' The button's default is set only while its Tag is not numeric. On a
                        ' first load this makes the most recently modified report the default, and
                        ' later reloads keep the current choice.
                        If Not IsNumeric(cmdPrintReports.Tag) Then
                            cmdPrintReports.Tag = SQLReader(0)
                            cmdPrintReports.Text = "Print Reports - " & SQLReader(1).ToString
                        End If
                        PopupMenuForPostReports.AddItem(barItem)
                    End While
                End Using
            Catch exSQL As Exception
                MsgBox(exSQL.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Applies the current user's saved post report to the print button. The saved report is used
    ''' only if it appears in lstPostReportUIDs, so a report no longer offered for ERAs is ignored
    ''' and the default from LoadPostReports stays. If several rows match, the last one read wins.
    ''' </summary>
    Private Sub LoadUserSettings()
        Using SqlCommand As New SqlCommand("SELECT USER_SETTINGS.INT_VALUE, REPORT_HEADER.Name FROM USER_SETTINGS INNER JOIN REPORT_HEADER ON USER_SETTINGS.INT_VALUE = REPORT_HEADER.UID WHERE AREA = 'AUTOPOSTING' and SELECTION = 'POST_REPORT' and USER_CODE=@USER", cnLocal)
            ' The user name is passed as a parameter rather than pasted into the SQL text.
            SqlCommand.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)
            Try
                Using SQLReader As SqlDataReader = SqlCommand.ExecuteReader
                    While SQLReader.Read
                        If IsNumeric(SQLReader(0)) Then

                            If lstPostReportUIDs.Contains(SQLReader(0)) Then
                                cmdPrintReports.Tag = SQLReader(0)
                                cmdPrintReports.Text = "Print Reports - " & SQLReader(1).ToString
                            End If

                        End If
                    End While
                End Using
            Catch exSQL As Exception
                MsgBox(exSQL.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Uses iActiveBillingRow as a row handle in viewPaymentDetails. It fills the header fields
    ''' from that row, then gathers the claim lines that follow it into tblMatchData.
    ''' </summary>
    Private Sub LoadERADetailsForMatch()
        If iActiveBillingRow > -1 Then
            ' The name is built as "Last, First Middle" from three cells of the active row.
            txtPatientName.EditValue = viewPaymentDetails.GetRowCellValue(iActiveBillingRow, "PATIENT_LAST") & ", " & viewPaymentDetails.GetRowCellValue(iActiveBillingRow, "PATIENT_First") & " " & viewPaymentDetails.GetRowCellValue(iActiveBillingRow, "PATIENT_MIDDLE")
            txtInsID.EditValue = viewPaymentDetails.GetRowCellValue(iActiveBillingRow, "SUBSCRIBER_ID")
            txtCLP01.EditValue = viewPaymentDetails.GetRowCellValue(iActiveBillingRow, "CLP01")
            txtCharges.EditValue = viewPaymentDetails.GetRowCellValue(iActiveBillingRow, "CLAIM_CHARGES")

            ' Match rows are built only when at least one row follows the active row.
            If viewPaymentDetails.RowCount - 1 > iActiveBillingRow Then

                tblMatchData = New DataTable
                tblMatchData.Columns.Add("DETAIL_ID", GetType(String))
                tblMatchData.Columns.Add("DOS", GetType(Date))
                tblMatchData.Columns.Add("CPT", GetType(String))
                tblMatchData.Columns.Add("Charge", GetType(Decimal))
                ' Match starts empty in every row, to be filled on the match grid.
                tblMatchData.Columns.Add("Match", GetType(String))
                Dim dr As DataRow
                Dim i As Integer
                ' The scan takes "C" rows, stops at the next "T" or "B" row, and skips any other
                ' type. For example, with the active row at 4, rows 5 C, 6 C, 7 X and 8 B give two
                ' match rows.
                For i = iActiveBillingRow + 1 To viewPaymentDetails.RowCount - 1
                    Select Case Convert.ToString(viewPaymentDetails.GetRowCellValue(i, "ROW_TYPE"))

                        Case "C"
                            dr = tblMatchData.NewRow
                            dr("DETAIL_ID") = Convert.ToString(viewPaymentDetails.GetRowCellValue(i, "REF_6R"))
                            dr("CPT") = Convert.ToString(viewPaymentDetails.GetRowCellValue(i, "TRANSACTION_CODE"))
                            dr("Charge") = Convert.ToDecimal(viewPaymentDetails.GetRowCellValue(i, "CHARGE"))
                            dr("DOS") = Convert.ToDateTime(viewPaymentDetails.GetRowCellValue(i, "DOS"))
                            tblMatchData.Rows.Add(dr)
                        Case "T"
                            Exit For
                        Case "B"
                            Exit For
                    End Select
                Next

                gridMatchBills.DataSource = tblMatchData

                ' Every column except Match is read-only, so on this grid only Match can be
                ' edited.
                viewMatchBills.Columns("DETAIL_ID").OptionsColumn.ReadOnly = True
                viewMatchBills.Columns("DETAIL_ID").Width = 100
                viewMatchBills.Columns("DOS").OptionsColumn.ReadOnly = True
                viewMatchBills.Columns("DOS").Width = 100
                viewMatchBills.Columns("CPT").OptionsColumn.ReadOnly = True
                viewMatchBills.Columns("CPT").Width = 100
                viewMatchBills.Columns("Charge").OptionsColumn.ReadOnly = True
                viewMatchBills.Columns("Charge").Width = 100
                viewMatchBills.Columns("Charge").DisplayFormat.FormatType = FormatType.Numeric
                viewMatchBills.Columns("Charge").DisplayFormat.FormatString = "c2"
                viewMatchBills.Columns("Match").Width = 380

                ' Runs only after the match grid has been bound.
                LoadDetailItemsForSelectedBilling()
            End If
        End If
    End Sub

    Private Sub LoadPatientLookup()
        tblPatLookup = New DataTable
        ' DOB is returned as mm/dd/yyyy text (style 101). FULL_NAME is NULL when LNAME or FNAME
        ' is NULL; a missing MIDDLE is treated as empty.
        Using SQL As New SqlCommand("SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[NICKNAME],Convert(nvarchar, [DOB], 101) as DOB,[ADDRESS],[ADDRESS2],[CITY],[STATE],[ZIP], CASE SEX WHEN 1 then 'Male' When 0 then 'Female' ELSE 'Unknown' end as Gender, [LName] + ', ' + [Fname] + ' ' + ISNULL([Middle], '') as FULL_NAME, UID FROM [PATIENT] ORDER BY QCODE", cnLocal)
            Try
                Using SQLReader As SqlDataReader = SQL.ExecuteReader
                    tblPatLookup.Load(SQLReader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        lupPatient.Properties.DataSource = tblPatLookup
        lupPatient.Properties.DisplayMember = "QCODE"
        lupPatient.Properties.ValueMember = "UID"
        lupPatient.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
    End Sub

    ''' <summary>
    ''' Lists the selected patient's bills with case code, insurance codes, statuses and amounts.
    ''' Left joins keep bills that have no secondary or tertiary insurer, and ISNULL turns missing
    ''' codes and statuses into empty strings. The inner join drops bills whose CASEID matches no
    ''' patient case.
    ''' </summary>
    Private Sub LoadBillingLookupTable()
        tblBillingLookup = New DataTable("BILLING_LOOKUP")
        Dim sSQL As String = "SELECT BILLING_HEADER.BILLING, PATIENT_CASE.QCODE AS CASE_CODE, ISNULL(INS1.QCODE, '') AS PRIMARY_INS, ISNULL(INS2.QCODE, '') AS SECONDARY_INS, ISNULL(INS3.QCODE, '') AS TERTIARY_INS, "
        sSQL = sSQL & "ISNULL(BILLING_HEADER.PRIMARY_STATUS, '') AS PRIMARY_STATUS, ISNULL(BILLING_HEADER.SECONDARY_STATUS, '') AS SECONDARY_STATUS, "
        sSQL = sSQL & "ISNULL(BILLING_HEADER.TERTIARY_STATUS, '') AS TERTIARY_STATUS, BILLING_HEADER.CREATED, BILLING_HEADER.DATE_OF_SERVICE, BILLING_HEADER.CHARGES, BILLING_HEADER.PATIENT_PAYMENTS, "
        sSQL = sSQL & "BILLING_HEADER.PRIMARY_PAYMENTS, BILLING_HEADER.SECONDARY_PAYMENTS, BILLING_HEADER.TERTIARY_PAYMENTS, BILLING_HEADER.BALANCE, BILLING_HEADER.PRIINSID "
        sSQL = sSQL & "FROM BILLING_HEADER INNER JOIN PATIENT_CASE ON BILLING_HEADER.CASEID = PATIENT_CASE.UID LEFT OUTER JOIN INSURANCE AS INS1 ON BILLING_HEADER.PRI_INS = INS1.UID LEFT OUTER JOIN "
        sSQL = sSQL & "INSURANCE AS INS2 ON BILLING_HEADER.SEC_INS = INS2.UID LEFT OUTER JOIN INSURANCE AS INS3 ON BILLING_HEADER.TER_INS = INS3.UID "
        sSQL = sSQL & "WHERE BILLING_HEADER.PTID = @PTID "
        ' When ckIncludeZero is unchecked, only bills with a positive balance are listed, so
        ' paid-off and credit bills are hidden.
        If ckIncludeZero.Checked = False Then
            sSQL = sSQL & " AND BILLING_HEADER.BALANCE > 0"
        End If

        Using SqlCommand As New SqlCommand(sSQL, cnLocal)
            ' EditValue is the patient UID because lupPatient's ValueMember is UID.
            SqlCommand.Parameters.AddWithValue("@PTID", lupPatient.EditValue)
            Try
                Using SQLReader As SqlDataReader = SqlCommand.ExecuteReader
                    tblBillingLookup.Load(SQLReader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        lupBilling.Properties.DataSource = tblBillingLookup
        ' BILLING serves as both display and value, so the lookup's EditValue is the billing
        ' number itself.
        lupBilling.Properties.DisplayMember = "BILLING"
        lupBilling.Properties.ValueMember = "BILLING"
        lupBilling.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
    End Sub


End Class
