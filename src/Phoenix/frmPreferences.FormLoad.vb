' Fills the preferences form when it opens: one query per lookup list (EDI connections, providers,
' the place-of-service picklist, report templates grouped by availability, document filenames)
' loads a form-level DataTable or combo item list, and each table is bound to one or more lookup
' editors with a display column and a value column. Only after every list is bound does it read
' the stored PREFERENCES row and push its values into the controls, so that each EditValue can
' match a row already in its editor's data source. It then calls LoadEligibilityGrids and
' FillNavBar. Every query runs on cnLocal, which must already be open for ExecuteReader to work. A
' failed list query shows its message and loading continues with that list empty, except the
' document-filename query, whose failure ends the handler.
Imports Newtonsoft.Json
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports Rebex.Security.Cryptography
Imports Rebex.Net
Imports Rebex.IO.Compression
Imports System.Data.SqlClient
Imports System.IO.Compression
Imports Microsoft.Win32

Partial Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    '
    ' ***********************************
    ' *                                 *
    ' *       EDI TAB: COMBO BOXES      *
    ' *                                 *
    ' ***********************************
    '

    Private Sub frmPreferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        'EDI CONNECTIONS
        tblEDIConnections = New DataTable
        ' Each row is one EDI_DETAIL connection labelled with its header's QCODE. The UID column
        ' comes from EDI_DETAIL, not EDI_HEADER, so the stored CLAIM_EDI, BATCH_EDI, RT_EDI and
        ' STATEMENT_EDI values must be detail UIDs.
        Using cmd As New SqlCommand("SELECT EDI_DETAIL.UID, EDI_HEADER.[QCODE],EDI_HEADER.[CX_NAME], EDI_DETAIL.TESTPROD, EDI_DETAIL.SUBMITTER_LAST, EDI_DETAIL.SUBMITTER_FIRST, EDI_DETAIL.ADDRESS, EDI_DETAIL.UPLOAD_PATH FROM EDI_DETAIL INNER JOIN EDI_HEADER ON EDI_DETAIL.EDI_UID = EDI_HEADER.UID ORDER BY EDI_HEADER.QCODE", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    ' DataTable.Load takes its columns from the reader's schema and reads every
                    ' row before the reader is disposed.
                    tblEDIConnections.Load(dr)
                End Using
            Catch ex As Exception
                ' The error is only shown. tblEDIConnections stays a new, empty table, so the four
                ' connection lookups below get no rows and the handler goes on.
                MsgBox(ex.Message)
            End Try
        End Using

        ' The claim, batch eligibility, real-time eligibility and statement lookups all point at
        ' the same tblEDIConnections instance, so a change to that table shows in all four. Users
        ' see QCODE, but the value written to and read from each lookup is the detail UID.
        With lupClaimConnection.Properties

            .DataSource = tblEDIConnections
            .DisplayMember = "QCODE"
            .ValueMember = "UID"

        End With

        With lupEligConnection.Properties

            .DataSource = tblEDIConnections
            .DisplayMember = "QCODE"
            .ValueMember = "UID"

        End With

        With lupRTEligConnection.Properties

            .DataSource = tblEDIConnections
            .DisplayMember = "QCODE"
            .ValueMember = "UID"

        End With


        With lupStatementConnection.Properties

            .DataSource = tblEDIConnections
            .DisplayMember = "QCODE"
            .ValueMember = "UID"

        End With

        '
        ' ***********************************
        ' *                                 *
        ' *        SYSTEM TAB: COMBO BOXES  *
        ' *                                 *
        ' ***********************************
        '
        'DEFAULT PROVIDER
        tblProvider = New DataTable
        ' The provider lookup also uses UID as its value, so DEFAULT_PROVIDER must hold a provider
        ' UID, not its QCODE.
        Using cmd As New SqlCommand("SELECT [QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[NPI],[UID] FROM [PROVIDER] ORDER BY QCODE", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    tblProvider.Load(dr)
                End Using
            Catch ex As Exception
                ' On failure tblProvider stays empty and the default-provider lookup has nothing
                ' to choose from. Loading continues.
                MsgBox(ex.Message)
            End Try
        End Using


        With sluDefaultProvider.Properties
            .DataSource = tblProvider
            .DisplayMember = "QCODE"
            .ValueMember = "UID"

        End With
        '
        ' ***********************************
        ' *                                 *
        ' *        POS        *
        ' *                                 *
        ' ***********************************
        '
        tblPOS = New DataTable
        ' Reads the items of a single picklist, selected by its picklist id, ordered by code.
        Using cmd As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE [PICKLIST_UID]=13 ORDER BY QCODE", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    tblPOS.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using


        With lupPOS.Properties
            .DataSource = tblPOS
            .PopupWidth = 600
            .DisplayMember = "QCODE"
            ' Here the value member is QCODE itself, not a UID, so DEFAULT_POS holds the code
            ' text. That is why it is assigned below as a string.
            .ValueMember = "QCODE"
            .NullText = ""
            ' Standard text editing lets the user type into the box. AutoComplete search completes
            ' the typed text against the loaded codes, and Enter picks the first matching row.
            .TextEditStyle = TextEditStyles.Standard
            ' With the mouse wheel turned off, scrolling the form while the pointer is over the
            ' box does not change the selected code.
            .AllowMouseWheel = False
            .SelectFirstRowOnEnterKey = DefaultBoolean.True
            .SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        End With


        '
        ' ***********************************
        ' *                                 *
        ' *        DOCUMENTS TAB            *
        ' *                                 *
        ' ***********************************
        '
        'claim forms
        tblForms = New DataTable
        ' This query and the four after it differ only in the AVAILABILITY filter, so each picker
        ' lists only the templates for its own use. The most recently modified template comes
        ' first.
        Using cmd As New SqlCommand("SELECT UID, NAME, CREATED_ON, CREATED_BY, MODIFIED_ON FROM REPORT_HEADER WHERE AVAILABILITY='Claims' ORDER BY MODIFIED_ON DESC", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    tblForms.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' The three default claim-form pickers share tblForms. They show the template NAME and
        ' store its UID in CLAIM_FORM1 to CLAIM_FORM3.
        With sluDefaultReport1.Properties
            .DataSource = tblForms
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With

        With sluDefaultReport2.Properties
            .DataSource = tblForms
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With

        With sluDefaultReport3.Properties
            .DataSource = tblForms
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With

        'STATEMENT forms
        tblStatementForms = New DataTable("STATEMENTS")
        ' The statement template table is given a name, unlike the claim table. It feeds only the
        ' default-statement picker.
        Using cmd As New SqlCommand("SELECT UID, NAME, CREATED_ON, CREATED_BY, MODIFIED_ON FROM REPORT_HEADER WHERE AVAILABILITY='Statements' ORDER BY MODIFIED_ON DESC", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    tblStatementForms.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        With sluDefaultStatement.Properties
            .DataSource = tblStatementForms
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With

        'XMIT Claim Forms
        tblXMitForms = New DataTable
        Using cmd As New SqlCommand("SELECT UID, NAME, CREATED_ON, CREATED_BY, MODIFIED_ON FROM REPORT_HEADER WHERE AVAILABILITY='Transmit Claims' ORDER BY MODIFIED_ON DESC", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    tblXMitForms.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' The three transmit-claim pickers share tblXMitForms in the same way that the printed
        ' claim pickers share tblForms.
        With sluXmit1.Properties
            .DataSource = tblXMitForms
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With

        With sluXmit2.Properties
            .DataSource = tblXMitForms
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With

        With sluXmit3.Properties
            .DataSource = tblXMitForms
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With

        'XMIT STATEMENT forms
        tblXmitStatements = New DataTable("XMIT_STATEMENTS")
        Using cmd As New SqlCommand("SELECT UID, NAME, CREATED_ON, CREATED_BY, MODIFIED_ON FROM REPORT_HEADER WHERE AVAILABILITY='Transmit Statements' ORDER BY MODIFIED_ON DESC", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    tblXmitStatements.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        With sluXmitStatement.Properties
            .DataSource = tblXmitStatements
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With

        'Superbill forms
        tblSuperbills = New DataTable
        ' Superbill templates feed a single picker whose value is stored in the SUPERBILL column.
        Using cmd As New SqlCommand("SELECT UID, NAME, CREATED_ON, CREATED_BY, MODIFIED_ON FROM REPORT_HEADER WHERE AVAILABILITY='Superbills' ORDER BY MODIFIED_ON DESC", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    tblSuperbills.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using


        With sluDefaultSuperbill.Properties
            .DataSource = tblSuperbills
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With

        'CLEAR NEWDX COMBOS
        cboDailyReport.Properties.Items.Clear()
        ' The six document combos keep plain item lists, not a bound table. Clearing them first
        ' means a repeated Load does not add a second copy of every filename.
        cboDischargeReport.Properties.Items.Clear()
        cboProgessReport.Properties.Items.Clear()
        cboAnnualReport.Properties.Items.Clear()
        cboInitialReport.Properties.Items.Clear()
        cboExercisePrintout.Properties.Items.Clear()


        'ADD NEW DOCS TO DROPDOWN
        Using cmd As New SqlCommand("SELECT FILENAME FROM REPORT_DOCUMENTS", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    ' Each filename is added to all six combos, so they always offer the same
                    ' list. The query has no ORDER BY, so SQL Server does not guarantee the order
                    ' of the items.
                    Do While dr.Read
                        cboDailyReport.Properties.Items.Add(dr(0).ToString)
                        cboDischargeReport.Properties.Items.Add(dr(0).ToString)
                        cboProgessReport.Properties.Items.Add(dr(0).ToString)
                        cboAnnualReport.Properties.Items.Add(dr(0).ToString)
                        cboInitialReport.Properties.Items.Add(dr(0).ToString)
                        cboExercisePrintout.Properties.Items.Add(dr(0).ToString)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Unlike the other list queries, a failure here leaves the handler. The saved
                ' preferences are not loaded, cmdSave is left as it was, and LoadEligibilityGrids
                ' and FillNavBar are not called.
                Return
            End Try
        End Using

        '
        ' ***********************************
        ' *                                 *
        ' *        LOAD EXISTING DATA       *
        ' *                                 *
        ' ***********************************
        '
        Using cmd As New SqlCommand("SELECT * FROM PREFERENCES", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader
                    ' When PREFERENCES is empty, every control keeps the state it already has and
                    ' cmdSave is not touched.
                    If dr.HasRows Then


                        ' Only the first row is read. Any further rows in PREFERENCES are ignored,
                        ' so the settings behave as a single-row table.
                        dr.Read()
                        '
                        ' ***********************************
                        ' *                                 *
                        ' *        DOCUMENTS TAB            *
                        ' *                                 *
                        ' ***********************************
                        '

                        'NEWDX FORMS
                        cboInitialReport.Text = dr("DEFAULT_INITIAL_FORMAT").ToString
                        ' ToString turns a DBNull column into an empty string, so a missing
                        ' document setting clears the combo text instead of raising an error.
                        cboDailyReport.Text = dr("DEFAULT_DAILY_FORMAT").ToString
                        cboProgessReport.Text = dr("DEFAULT_PROGRESS_FORMAT").ToString
                        cboAnnualReport.Text = dr("DEFAULT_ANNUAL_FORMAT").ToString
                        cboDischargeReport.Text = dr("DEFAULT_DISCHARGE_FORMAT").ToString
                        cboExercisePrintout.Text = dr("EXERCISE_DOCUMENT").ToString
                        'DEFAULT PROVIDER
                        If IsNumeric(dr("DEFAULT_PROVIDER")) Then
                            ' IsNumeric is False for DBNull and for empty text, so a missing
                            ' provider leaves the lookup unset instead of assigning a value that
                            ' matches no row.
                            sluDefaultProvider.EditValue = dr("DEFAULT_PROVIDER")
                        End If

                        ' Convert.ToString maps DBNull to an empty string. An empty code matches
                        ' no picklist row, so the lookup shows its blank NullText.
                        lupPOS.EditValue = Convert.ToString(dr("DEFAULT_POS"))


                        If Not IsDBNull(dr("SHOW_MEDS")) Then
                            ' The box is only ever checked here, never cleared. A value other than
                            ' 1, or a null, leaves the box as the designer set it. SHOW_PMHX and
                            ' NO_HIGHLIGHT below work the same way.
                            If dr("SHOW_MEDS") = 1 Then
                                ckShowMedList.Checked = True
                            End If
                        End If

                        If Not IsDBNull(dr("SHOW_PMHX")) Then
                            If dr("SHOW_PMHX") = 1 Then
                                ckShowPMHx.Checked = True
                            End If
                        End If

                        If Not IsDBNull(dr("REMOVE_EMPTY")) Then
                            ' The stored value is used directly as the option's position: 1 and 2
                            ' select those entries, and 0 or any other value selects the first
                            ' entry. Reordering the combo's items would change what each stored
                            ' number means. A null leaves the selection unchanged.
                            Select Case dr("REMOVE_EMPTY")
                                Case 2
                                    cboDataNoValue.SelectedIndex = 2
                                Case 1
                                    cboDataNoValue.SelectedIndex = 1
                                Case Else
                                    cboDataNoValue.SelectedIndex = 0
                            End Select
                        End If

                        If Not IsDBNull(dr("COPY_GOALS")) Then
                            If IsNumeric(dr("COPY_GOALS")) Then
                                ' COPY_GOALS packs two flags: 1 means short-term goals and 2 means
                                ' long-term goals. For example, 3 = 1 + 2 checks both, and 2
                                ' checks long-term only. Any value outside 1 to 3, including 0,
                                ' clears both boxes.
                                Select Case dr("COPY_GOALS")
                                    Case 3
                                        ckShortTermGoals.Checked = True
                                        ckLongTermGoals.Checked = True
                                    Case 2
                                        ckShortTermGoals.Checked = False
                                        ckLongTermGoals.Checked = True
                                    Case 1
                                        ckShortTermGoals.Checked = True
                                        ckLongTermGoals.Checked = False
                                    Case Else
                                        ckShortTermGoals.Checked = False
                                        ckLongTermGoals.Checked = False
                                End Select
                            End If
                        End If

                        If Not IsDBNull(dr("NO_HIGHLIGHT")) Then
                            If IsNumeric(dr("NO_HIGHLIGHT")) Then
                                ' The nested IsNumeric test keeps the comparison with 1 from
                                ' running on a non-numeric value.
                                If dr("NO_HIGHLIGHT") = 1 Then
                                    ckNoHighlight.Checked = True
                                End If
                            End If
                        End If

                        If Not IsDBNull(dr("HIGHEST_CHART")) Then
                            txtHighestChart.Text = dr("HIGHEST_CHART").ToString
                        Else
                            ' With no stored value, the highest chart field starts at 1000.
                            txtHighestChart.Text = "1000"
                        End If

                        ' Passes the AUTO_CHART text to AutoChartToGrid. A null column arrives as
                        ' an empty string.
                        AutoChartToGrid(dr("AUTO_CHART").ToString)

                        If IsNumeric(dr("CLAIM_EDI")) Then
                            ' Each EDI value is assigned only when numeric. It shows a connection
                            ' only if it equals a detail UID loaded into tblEDIConnections above.
                            lupClaimConnection.EditValue = dr("CLAIM_EDI")
                        End If
                        If IsNumeric(dr("BATCH_EDI")) Then
                            lupEligConnection.EditValue = dr("BATCH_EDI")
                        End If
                        If IsNumeric(dr("RT_EDI")) Then
                            lupRTEligConnection.EditValue = dr("RT_EDI")
                        End If
                        If IsNumeric(dr("STATEMENT_EDI")) Then
                            lupStatementConnection.EditValue = dr("STATEMENT_EDI")
                        End If

                        'CLAIM TAB
                        If IsNumeric(dr("CLAIM_FORM1")) Then
                            ' The claim, transmit, statement and superbill values below follow the
                            ' same rule: only numeric values are assigned, and each must match a
                            ' UID in that picker's own REPORT_HEADER table.
                            sluDefaultReport1.EditValue = dr("CLAIM_FORM1")
                        End If

                        If IsNumeric(dr("CLAIM_FORM2")) Then
                            sluDefaultReport2.EditValue = dr("CLAIM_FORM2")
                        End If

                        If IsNumeric(dr("CLAIM_FORM3")) Then
                            sluDefaultReport3.EditValue = dr("CLAIM_FORM3")
                        End If

                        If IsNumeric(dr("XMIT_FORM1")) Then
                            sluXmit1.EditValue = dr("XMIT_FORM1")
                        End If

                        If IsNumeric(dr("XMIT_FORM2")) Then
                            sluXmit2.EditValue = dr("XMIT_FORM2")
                        End If

                        If IsNumeric(dr("XMIT_FORM3")) Then
                            sluXmit3.EditValue = dr("XMIT_FORM3")
                        End If

                        'STATEMENTS TAB
                        If IsNumeric(dr("STATEMENT_FORM")) Then
                            sluDefaultStatement.EditValue = dr("STATEMENT_FORM")
                        End If

                        If IsNumeric(dr("XMIT_STATEMENT")) Then
                            sluXmitStatement.EditValue = dr("XMIT_STATEMENT")
                        End If

                        'SUPERBILL

                        If IsNumeric(dr("SUPERBILL")) Then
                            sluDefaultSuperbill.EditValue = dr("SUPERBILL")
                        End If

                        ' The stored colour is accepted only if it is exactly one of the combo's
                        ' existing items. Anything else, including a null (read as an empty
                        ' string), falls back to the first item.
                        If cboStatementColor.Properties.Items.Contains(dr("STATEMENT_COLOR").ToString) Then
                            cboStatementColor.EditValue = dr("STATEMENT_COLOR").ToString
                        Else
                            cboStatementColor.SelectedIndex = 0
                        End If

                        If IsNumeric(dr("STATEMENT_CC")) Then
                            ' STATEMENT_CC is a four-bit mask: 8 = American Express, 4 = Discover,
                            ' 2 = Mastercard, 1 = Visa. For example, 13 = 8 + 4 + 1 checks
                            ' American Express, Discover and Visa and leaves Mastercard clear.
                            ' Values below 1 or above 15 clear every card.
                            Select Case dr("STATEMENT_CC")
                                Case 15
                                    ckStatementAmericanExpress.Checked = True
                                    ckStatementDiscover.Checked = True
                                    ckStatementMastercard.Checked = True
                                    ckStatementVisa.Checked = True
                                Case 14
                                    ckStatementAmericanExpress.Checked = True
                                    ckStatementDiscover.Checked = True
                                    ckStatementMastercard.Checked = True
                                    ckStatementVisa.Checked = False
                                Case 13
                                    ckStatementAmericanExpress.Checked = True
                                    ckStatementDiscover.Checked = True
                                    ckStatementMastercard.Checked = False
                                    ckStatementVisa.Checked = True
                                Case 12
                                    ckStatementAmericanExpress.Checked = True
                                    ckStatementDiscover.Checked = True
                                    ckStatementMastercard.Checked = False
                                    ckStatementVisa.Checked = False
                                Case 11
                                    ckStatementAmericanExpress.Checked = True
                                    ckStatementDiscover.Checked = False
                                    ckStatementMastercard.Checked = True
                                    ckStatementVisa.Checked = True
                                Case 10
                                    ckStatementAmericanExpress.Checked = True
                                    ckStatementDiscover.Checked = False
                                    ckStatementMastercard.Checked = True
                                    ckStatementVisa.Checked = False
                                Case 9
                                    ckStatementAmericanExpress.Checked = True
                                    ckStatementDiscover.Checked = False
                                    ckStatementMastercard.Checked = False
                                    ckStatementVisa.Checked = True
                                Case 8
                                    ckStatementAmericanExpress.Checked = True
                                    ckStatementDiscover.Checked = False
                                    ckStatementMastercard.Checked = False
                                    ckStatementVisa.Checked = False
                                Case 7
                                    ckStatementAmericanExpress.Checked = False
                                    ckStatementDiscover.Checked = True
                                    ckStatementMastercard.Checked = True
                                    ckStatementVisa.Checked = True
                                Case 6
                                    ckStatementAmericanExpress.Checked = False
                                    ckStatementDiscover.Checked = True
                                    ckStatementMastercard.Checked = True
                                    ckStatementVisa.Checked = False
                                Case 5
                                    ckStatementAmericanExpress.Checked = False
                                    ckStatementDiscover.Checked = True
                                    ckStatementMastercard.Checked = False
                                    ckStatementVisa.Checked = True
                                Case 4
                                    ckStatementAmericanExpress.Checked = False
                                    ckStatementDiscover.Checked = True
                                    ckStatementMastercard.Checked = False
                                    ckStatementVisa.Checked = False
                                Case 3
                                    ckStatementAmericanExpress.Checked = False
                                    ckStatementDiscover.Checked = False
                                    ckStatementMastercard.Checked = True
                                    ckStatementVisa.Checked = True
                                Case 2
                                    ckStatementAmericanExpress.Checked = False
                                    ckStatementDiscover.Checked = False
                                    ckStatementMastercard.Checked = True
                                    ckStatementVisa.Checked = False
                                Case 1
                                    ckStatementAmericanExpress.Checked = False
                                    ckStatementDiscover.Checked = False
                                    ckStatementMastercard.Checked = False
                                    ckStatementVisa.Checked = True
                                Case Else
                                    ckStatementAmericanExpress.Checked = False
                                    ckStatementDiscover.Checked = False
                                    ckStatementMastercard.Checked = False
                                    ckStatementVisa.Checked = False
                            End Select
                        Else
                            ' A null or non-numeric card setting also clears all four boxes, so
                            ' this group is always set explicitly, unlike the SHOW_MEDS style
                            ' boxes above.
                            ckStatementAmericanExpress.Checked = False
                            ckStatementDiscover.Checked = False
                            ckStatementMastercard.Checked = False
                            ckStatementVisa.Checked = False
                        End If

                        ' The security message and the top, bottom and aging messages below are
                        ' plain text columns. A null becomes an empty field.
                        txtStatementCCSecurityMessage.EditValue = dr("STATEMENT_SEC_MESSAGE").ToString

                        txtStatementTopMessage1.EditValue = dr("STATEMENT_TOP_MESSAGE_1").ToString
                        txtStatementTopMessage2.EditValue = dr("STATEMENT_TOP_MESSAGE_2").ToString
                        txtStatementTopMessage3.EditValue = dr("STATEMENT_TOP_MESSAGE_3").ToString


                        txtStatementBottomMessage1.EditValue = dr("STATEMENT_BOTTOM_MESSAGE_1").ToString
                        txtStatementBottomMessage2.EditValue = dr("STATEMENT_BOTTOM_MESSAGE_2").ToString
                        txtStatementBottomMessage3.EditValue = dr("STATEMENT_BOTTOM_MESSAGE_3").ToString
                        txtStatementBottomMessage4.EditValue = dr("STATEMENT_BOTTOM_MESSAGE_4").ToString
                        txtStatementBottomMessage5.EditValue = dr("STATEMENT_BOTTOM_MESSAGE_5").ToString


                        If IsNumeric(dr("STATEMENT_AGING_MESSAGE_OPTION")) Then
                            ' The stored number is used directly as the item position, so the
                            ' column records where the option sits in the combo's item order. A
                            ' null or non-numeric value selects the first option.
                            cboStatementAgingMessageOption.SelectedIndex = CInt(dr("STATEMENT_AGING_MESSAGE_OPTION"))
                        Else
                            cboStatementAgingMessageOption.SelectedIndex = 0
                        End If

                        ' The first aging message column is named without the underscore that the
                        ' other four aging message columns use, and the reader needs the exact
                        ' name.
                        txtStatementAgingMessage1.EditValue = dr("STATEMENT_AGING_MESSAGE1").ToString

                        txtStatementAgingMessage2.EditValue = dr("STATEMENT_AGING_MESSAGE_2").ToString
                        txtStatementAgingMessage3.EditValue = dr("STATEMENT_AGING_MESSAGE_3").ToString
                        txtStatementAgingMessage4.EditValue = dr("STATEMENT_AGING_MESSAGE_4").ToString
                        txtStatementAgingMessage5.EditValue = dr("STATEMENT_AGING_MESSAGE_5").ToString

                        ' Only an exact, uppercase "Y" checks the box. Any other text, including a
                        ' null, clears it. The same holds for the summary option below.
                        If dr("STATEMENT_PRINT_AGING").ToString = "Y" Then
                            ckStatementPrintAging.Checked = True
                        Else
                            ckStatementPrintAging.Checked = False
                        End If
                        If dr("STATEMENT_PRINT_SUMMARY").ToString = "Y" Then
                            ckStatementPrintSummary.Checked = True
                        Else
                            ckStatementPrintSummary.Checked = False
                        End If

                        If IsNumeric(dr("STATEMENT_AGE_BY")) Then
                            ' As with the aging message option, the stored value is the item
                            ' position in cboStatementAging.
                            cboStatementAging.SelectedIndex = CInt(dr("STATEMENT_AGE_BY"))
                        Else
                            cboStatementAging.SelectedIndex = 0
                        End If

                        If IsNumeric(dr("STATEMENT_BRACKET_1")) Then
                            ' Each aging bracket is converted with CDec because the spin editor's
                            ' Value is a Decimal. The fallbacks step through 30, 60, 90 and 120
                            ' when a bracket is null or not numeric.
                            udStatementBracket1.Value = CDec(dr("STATEMENT_BRACKET_1"))
                        Else
                            udStatementBracket1.Value = 30
                        End If

                        If IsNumeric(dr("STATEMENT_BRACKET_2")) Then
                            udStatementBracket2.Value = CDec(dr("STATEMENT_BRACKET_2"))
                        Else
                            udStatementBracket2.Value = 60
                        End If

                        If IsNumeric(dr("STATEMENT_BRACKET_3")) Then
                            udStatementBracket3.Value = CDec(dr("STATEMENT_BRACKET_3"))
                        Else
                            udStatementBracket3.Value = 90
                        End If

                        If IsNumeric(dr("STATEMENT_BRACKET_4")) Then
                            udStatementBracket4.Value = CDec(dr("STATEMENT_BRACKET_4"))
                        Else
                            udStatementBracket4.Value = 120
                        End If

                        ' The reader is closed as soon as the row has been copied into the
                        ' controls. The enclosing Using would also dispose it.
                        dr.Close()
                        ' Save is turned off after every control has been filled, whatever the
                        ' assignments above did to it. With no PREFERENCES row this line never
                        ' runs.
                        cmdSave.Enabled = False
                    End If
                End Using
            Catch ex As SqlException
                ' Only SqlException is caught here. A conversion error (for example CInt or CDec
                ' on an unexpected value) or a column name missing from PREFERENCES propagates out
                ' of the Load handler. Any SQL error partway through leaves some controls filled
                ' and cmdSave unchanged.
                MsgBox(ex.Message)
            End Try


        End Using
        ' The eligibility grids and the navigation bar load after the preferences, whether or not
        ' a PREFERENCES row was found. They are skipped only by the early Return after the
        ' document-filename query.
        LoadEligibilityGrids()
        FillNavBar()


    End Sub

End Class
