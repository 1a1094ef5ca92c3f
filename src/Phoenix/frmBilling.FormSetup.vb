' Prepares the billing form's startup state. SetupForm fills the lookup tables and bound editors,
' creates the in-memory payment application table and clears the billing fields. It then rebuilds
' four report popup menus from REPORT_HEADER, sets blnDoneLoadingForm and opens a pending bill
' when iLoadBill is set. SetupDetailGrid takes its column layout from an empty BILLING_DETAIL
' query, binds that table to the detail grid and attaches editors. It then calls
' ApplyColumnFormattingToDetailGrid and SetGridToDefaultChargeLayout, and blnLoadingGrid stays
' True until the grid is built or has failed. The patient and guarantor loaders each give one
' shared DataTable to several lookup editors.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    Private Sub SetupDetailGrid()
        ' Reset to False on both exit paths, the error exit and the normal end, so the flag is
        ' never left set.
        blnLoadingGrid = True

        ' Paired with an EndUpdate on both exit paths as well.
        gridDetails.BeginUpdate()

        tblDetails = New DataTable()

        ' Kept in the sSQLDetail field without a WHERE clause so a filter can be appended. The
        ' LEFT OUTER JOIN keeps detail rows with no matching transaction code; their CODE_TYPE is
        ' NULL.
        sSQLDetail = "SELECT BILLING_DETAIL.*, TRANSACTION_CODE.CODE_TYPE FROM BILLING_DETAIL LEFT OUTER JOIN TRANSACTION_CODE ON BILLING_DETAIL.TRANSACTION_CODE = TRANSACTION_CODE.UID "

        ' Only rows whose Billing is -1 match, so the load here mainly gives tblDetails its column
        ' set from the reader.
        Using cmdTmp As New SqlClient.SqlCommand(sSQLDetail & "WHERE (BILLING_DETAIL.Billing = - 1)", cnLocal)
            Try
                Using rdrTmp As SqlClient.SqlDataReader = cmdTmp.ExecuteReader()
                    tblDetails.Load(rdrTmp)
                End Using
            Catch ex As Exception
                ' On failure the grid is left unbound and none of the column setup below runs.
                MsgBox(ex.Message)
                gridDetails.EndUpdate()
                blnLoadingGrid = False
                Exit Sub
            End Try
        End Using


        With tblDetails

            ' DataColumnCollection.Remove throws ArgumentException if a column is missing, so a
            ' change to the query's columns must match these names.
            .Columns.Remove("Chart")
            .Columns.Remove("PTID")
            .Columns.Remove("Billing")
            .Columns.Remove("System_Date")
            ' UID is made writable with no auto-increment and no table primary key, so code can
            ' set UID values on rows itself.
            .Columns("UID").AutoIncrement = False
            .Columns("UID").ReadOnly = False
            .PrimaryKey = Nothing

        End With

        ' The viewDetails column lookups below rely on the grid columns being named after the
        ' table columns.
        gridDetails.DataSource = tblDetails

        ' ITEM_ORDER is hidden later, so this sort alone decides the row order shown.
        viewDetails.Columns("ITEM_ORDER").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending

        ' Diagnosis pointers take at most 4 characters and modifiers at most 2, both forced to
        ' upper case; typed "ab" is stored as "AB".
        ritxtDxPointers.MaxLength = 4
        ritxtDxPointers.CharacterCasing = CharacterCasing.Upper

        ritxtModifiers.MaxLength = 2
        ritxtModifiers.CharacterCasing = CharacterCasing.Upper

        ' The c2 mask shows currency with two decimals under the current culture; an entry of 12.5
        ' displays as 12.50 with the currency symbol.
        ritxtAmount.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        ritxtAmount.Mask.EditMask = "c2"
        ritxtAmount.Mask.UseMaskAsDisplayFormat = True

        ' SingleClick opens the link on one click, and OpenLink is routed to
        ' riLinkCheckNumber_OpenLink.
        riLinkCheckNumber.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        riLinkCheckNumber.SingleClick = True
        AddHandler riLinkCheckNumber.OpenLink, AddressOf riLinkCheckNumber_OpenLink

        ' The pay type list is fixed. HideTextEditor means a value can only be picked from the
        ' list, not typed.
        ricboPayType.Items.Add("ACH")
        ricboPayType.Items.Add("BOP")
        ricboPayType.Items.Add("CHK")
        ricboPayType.Items.Add("FWT")
        ricboPayType.Items.Add("NON")
        ricboPayType.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor

        gridDetails.RepositoryItems.Add(ritxtDxPointers)
        gridDetails.RepositoryItems.Add(ritxtModifiers)
        gridDetails.RepositoryItems.Add(rickIncludeCMS)
        gridDetails.RepositoryItems.Add(rickIncludeUB04)
        gridDetails.RepositoryItems.Add(rickPrintNoteClaim)
        gridDetails.RepositoryItems.Add(rickPrintNoteStatement)
        gridDetails.RepositoryItems.Add(riLinkCheckNumber)
        gridDetails.RepositoryItems.Add(ritxtAmount)
        gridDetails.RepositoryItems.Add(ricboPayType)

        With viewDetails
            ' One modifier editor instance serves all four modifier columns.
            .Columns("M1").ColumnEdit = ritxtModifiers
            .Columns("M2").ColumnEdit = ritxtModifiers
            .Columns("M3").ColumnEdit = ritxtModifiers
            .Columns("M4").ColumnEdit = ritxtModifiers
            .Columns("DXPointers").ColumnEdit = ritxtDxPointers
            .Columns("Include_On_CMS").ColumnEdit = rickIncludeCMS
            .Columns("Include_On_UB04").ColumnEdit = rickIncludeUB04
            .Columns("Print_Note_Claim").ColumnEdit = rickPrintNoteClaim
            .Columns("Print_Note_Statement").ColumnEdit = rickPrintNoteStatement
            .Columns("Check_Number").ColumnEdit = riLinkCheckNumber
            .Columns("Amount").ColumnEdit = ritxtAmount
            .Columns("PAY_TYPE").ColumnEdit = ricboPayType
        End With

        ' Runs after the editors are assigned. Its own BeginUpdate nests inside the one opened
        ' above.
        ApplyColumnFormattingToDetailGrid()
        SetGridToDefaultChargeLayout()

        gridDetails.EndUpdate()

        blnLoadingGrid = False

    End Sub

    ''' <summary>
    ''' Sets display formats, locks the derived and payment columns and hides the key columns. It
    ''' can run apart from SetupDetailGrid, so it brackets its changes with its own update lock.
    ''' </summary>
    Private Sub ApplyColumnFormattingToDetailGrid()

        gridDetails.BeginUpdate()

        With viewDetails
            .Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .Columns("Amount").DisplayFormat.FormatString = "c2"
            ' Units use plain number format, not currency: 1.5 shows as 1.50.
            .Columns("Units").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .Columns("Units").DisplayFormat.FormatString = "n2"
            .Columns("Extended").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .Columns("Extended").DisplayFormat.FormatString = "c2"
            .Columns("Expected").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .Columns("Expected").DisplayFormat.FormatString = "c2"
            .Columns("Patient_Payments").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .Columns("Patient_Payments").DisplayFormat.FormatString = "c2"
            .Columns("Insurance_Payments").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .Columns("Insurance_Payments").DisplayFormat.FormatString = "c2"
            .Columns("Adjustments").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .Columns("Adjustments").DisplayFormat.FormatString = "c2"
            .Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .Columns("Balance").DisplayFormat.FormatString = "c2"

            ' Each locked column gets both AllowEdit False and ReadOnly True, and TabStop False
            ' below makes keyboard tabbing skip it.
            .Columns("Patient_Payments").OptionsColumn.AllowEdit = False
            .Columns("Patient_Payments").OptionsColumn.ReadOnly = True
            .Columns("Insurance_Payments").OptionsColumn.AllowEdit = False
            .Columns("Insurance_Payments").OptionsColumn.ReadOnly = True
            .Columns("Adjustments").OptionsColumn.AllowEdit = False
            .Columns("Adjustments").OptionsColumn.ReadOnly = True
            .Columns("Balance").OptionsColumn.AllowEdit = False
            .Columns("Balance").OptionsColumn.ReadOnly = True
            .Columns("Extended").OptionsColumn.AllowEdit = False
            .Columns("Extended").OptionsColumn.ReadOnly = True

            .Columns("Patient_Payments").OptionsColumn.TabStop = False
            .Columns("Insurance_Payments").OptionsColumn.TabStop = False
            .Columns("Adjustments").OptionsColumn.TabStop = False
            .Columns("Balance").OptionsColumn.TabStop = False
            .Columns("Extended").OptionsColumn.TabStop = False

            ' UID and ITEM_ORDER are also kept out of the customization form, so a user cannot
            ' bring them back into view.
            .Columns("UID").Visible = False
            .Columns("UID").OptionsColumn.ShowInCustomizationForm = False
            .Columns("ITEM_ORDER").Visible = False
            .Columns("ITEM_ORDER").OptionsColumn.ShowInCustomizationForm = False

        End With

        gridDetails.EndUpdate()

    End Sub

    ''' <summary>
    ''' Every lookup source is loaded before ClearBillingFields and LoadBill run.
    ''' </summary>
    Private Sub SetupForm()


        LoadUserSettings()
        LoadPatientLookups()
        LoadGuarantorLookups()

        LoadProviderLookups(-1, -1)
        LoadAddressLookups()
        LoadPOSCodes(-1, -1)

        LoadDiagnosisCodes()
        LoadLocationLookup()

        LoadPicklistLookups()
        LoadInsuranceLookups()

        LoadFormDefaults()
        LoadTransactionCodes(-1, -1)

        ' This table starts empty on each setup. Its row columns are Int16, so they hold values up
        ' to 32767.
        tblPaymentApplication = New DataTable
        tblPaymentApplication.Columns.Add("CHARGE_ROW", GetType(Int16))
        tblPaymentApplication.Columns.Add("PAYMENT_ROW", GetType(Int16))
        tblPaymentApplication.Columns.Add("AMOUNT", GetType(Decimal))


        ClearBillingFields(True)


        ' The menus are cleared first so running this again does not duplicate entries.
        popupMenuPrintClaims.ItemLinks.Clear()
        popupMenuPrintStatements.ItemLinks.Clear()
        popupMenuXmitClaims.ItemLinks.Clear()
        popupMenuXmitStatements.ItemLinks.Clear()


        ' Rows come newest-modified first, so each menu lists the most recently changed reports at
        ' the top.
        Using cmdTemp As New SqlClient.SqlCommand("SELECT UID, NAME, Availability FROM REPORT_HEADER WHERE AVAILABILITY IN ('Transmit Claims', 'Claims', 'Transmit Statements', 'Statements') ORDER BY MODIFIED_ON DESC", cnLocal)
            Try
                Using rdrTemp As SqlClient.SqlDataReader = cmdTemp.ExecuteReader()

                    While rdrTemp.Read
                        Dim biReport As New BarButtonItem

                        biReport.Caption = rdrTemp(1).ToString
                        ' The caption shows the report name and the Tag carries its UID as text.
                        biReport.Tag = rdrTemp(0).ToString
                        ' Select Case compares exactly under the default binary compare, so an
                        ' Availability that differs only in case from these four would be read but
                        ' added to no menu.
                        Select Case rdrTemp(2).ToString
                            Case "Claims"
                                popupMenuPrintClaims.AddItem(biReport)
                            Case "Statements"
                                popupMenuPrintStatements.AddItem(biReport)
                            Case "Transmit Claims"
                                popupMenuXmitClaims.AddItem(biReport)
                            Case "Transmit Statements"
                                popupMenuXmitStatements.AddItem(biReport)
                        End Select

                    End While

                End Using
            Catch ex As Exception
                ' On failure, items added before the error stay in the menus.
                MsgBox(ex.Message)
            End Try
        End Using


        ' Set after all lookups and menus are ready and before any bill is loaded.
        blnDoneLoadingForm = True


        ' -1 or less means no bill to open.
        If iLoadBill > -1 Then
            LoadBill(iLoadBill)
        End If

        cmdSave.Enabled = False

    End Sub
    ''' <summary>
    ''' Reloads the patient table and gives it to all four patient lookups. iNewUID and iControl
    ''' must both be above -1 to select a record: (57, 2) sets the secondary subscriber lookup to
    ''' patient 57, and an iControl outside 0 to 3 selects nothing.
    ''' </summary>
    Public Sub LoadPatientLookups(Optional iNewUID As Integer = -1, Optional iControl As Integer = -1)

        tblPatLookup = New DataTable
        ' DOB becomes mm/dd/yyyy text through style 101. SEX 1 gives Male, 0 gives Female and
        ' anything else gives Unknown. Unlike the guarantor query, FULL_NAME has no ISNULL, so a
        ' NULL name part yields a NULL FULL_NAME under default SQL Server settings.
        Using cmdTmp As New SqlClient.SqlCommand("SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[NICKNAME],Convert(nvarchar, [DOB], 101) as DOB,[ADDRESS],[ADDRESS2],[CITY],[STATE],[ZIP], CASE SEX WHEN 1 then 'Male' When 0 then 'Female' ELSE 'Unknown' end as Gender, [LName] + ', ' + [Fname] + ' ' + [Middle] as FULL_NAME, UID FROM [PATIENT] ORDER BY QCODE", cnLocal)
            Try
                Using rdrTmp As SqlClient.SqlDataReader = cmdTmp.ExecuteReader()
                    tblPatLookup.Load(rdrTmp)
                End Using
            Catch ex As Exception
                ' On failure the new empty table is still bound below, so the lookups show no
                ' rows.
                MsgBox(ex.Message)
            End Try
        End Using

        lupPatient.Properties.DataSource = tblPatLookup
        lupPatient.Properties.DisplayMember = "QCODE"
        lupPatient.Properties.ValueMember = "UID"
        lupPatient.Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup

        With lupPrimarySubscriberPatient
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        End With

        With lupSecondarySubscriberPatient
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup

        End With

        With lupTertiarySubscriberPatient
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = DevExpress.XtraEditors.Controls.BestFitMode.BestFitResizePopup
        End With

        ' DOB is searched as the converted text, not as a date.
        lupPatient.SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "ADDRESS", "DOB"}

        lupPrimarySubscriberPatient.SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "ADDRESS", "DOB"}
        lupSecondarySubscriberPatient.SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "ADDRESS", "DOB"}
        lupTertiarySubscriberPatient.SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "ADDRESS", "DOB"}

        If iNewUID > -1 And iControl > -1 Then

            Select Case iControl
                Case 0
                    lupPatient.EditValue = iNewUID
                Case 1
                    lupPrimarySubscriberPatient.EditValue = iNewUID
                Case 2
                    lupSecondarySubscriberPatient.EditValue = iNewUID
                Case 3
                    lupTertiarySubscriberPatient.EditValue = iNewUID
            End Select


        End If

    End Sub

    ''' <summary>
    ''' Reloads the guarantor table and binds it to the three subscriber guarantor lookups, each
    ''' showing FULL_NAME and returning UID. Unlike the patient loader, it selects no record
    ''' afterward.
    ''' </summary>
    Public Sub LoadGuarantorLookups()

        tblGuarantorLookup = New DataTable
        ' Unlike the patient query, DOB stays a date, the address column is ADDRESS1 and rows come
        ' in no set order. FULL_NAME is the displayed text here, and a NULL name part is taken
        ' as empty text in it.
        Using cmdTmp As New SqlClient.SqlCommand("SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[NICKNAME],[DOB],[ADDRESS1],[ADDRESS2],[CITY],[STATE],[ZIP], CASE GENDER WHEN 1 then 'Male' When 0 then 'Female' ELSE 'Unknown' end as Gender, ISNULL([LName], '') + ', ' + ISNULL([Fname], '') + ' ' + ISNULL([Middle], '') as FULL_NAME, UID  FROM [GUARANTOR]", cnLocal)
            Try
                Using rdrTmp As SqlClient.SqlDataReader = cmdTmp.ExecuteReader()
                    tblGuarantorLookup.Load(rdrTmp)
                End Using
            Catch ex As Exception
                ' On failure the lookups are bound to the empty table.
                MsgBox(ex.Message)
            End Try
        End Using

        lupPrimarySubscriberGuarantor.Properties.DataSource = tblGuarantorLookup
        lupPrimarySubscriberGuarantor.Properties.DisplayMember = "FULL_NAME"
        lupPrimarySubscriberGuarantor.Properties.ValueMember = "UID"
        ' NICKNAME is queried but is not among the search columns.
        lupPrimarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "DOB", "ADDRESS1"}

        lupSecondarySubscriberGuarantor.Properties.DataSource = tblGuarantorLookup
        lupSecondarySubscriberGuarantor.Properties.DisplayMember = "FULL_NAME"
        lupSecondarySubscriberGuarantor.Properties.ValueMember = "UID"
        lupSecondarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "DOB", "ADDRESS1"}

        lupTertiarySubscriberGuarantor.Properties.DataSource = tblGuarantorLookup
        lupTertiarySubscriberGuarantor.Properties.DisplayMember = "FULL_NAME"
        lupTertiarySubscriberGuarantor.Properties.ValueMember = "UID"
        lupTertiarySubscriberGuarantor.SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "DOB", "ADDRESS1"}

    End Sub


End Class
