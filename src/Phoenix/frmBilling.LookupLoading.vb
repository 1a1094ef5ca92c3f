' Reads pick-list, address, location, insurance and place-of-service rows over the form's cnLocal
' connection and binds them to the billing form's lookup editors and grid columns. Each loader
' builds a fresh DataTable (or list) held in a form field, fills it from one query, and then
' points the editors at it. A failed query only shows its message in a box and the method carries
' on, so editors can end up bound to an empty or partly filled table. LoadPOSCodes may be called
' more than once: only its first call sets up the grid's repository editor, and later calls just
' swap in the new table.
Imports DevExpress
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils

Partial Public Class frmBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads every address type with one query and splits it into per-type lists through separate
    ''' views over the same table, instead of querying once per type.
    ''' </summary>
    Sub LoadAddressLookups()

        tblAddress = New DataTable
        ' No WHERE on ADDRESS_TYPE or INACTIVE here, so all types come back and each view's
        ' binding source narrows them by the type letter below.
        Using cmdAddress = New SqlClient.SqlCommand("SELECT [QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[NPI],[UID],[ADDRESS_TYPE] FROM [ADDRESS] ORDER BY QCODE", cnLocal)
            Try
                Using rdr As SqlClient.SqlDataReader = cmdAddress.ExecuteReader
                    tblAddress.Load(rdr)
                End Using
            Catch ex As Exception
                ' Execution goes on after the message, so the views and lookups below are built
                ' over whatever rows were loaded, possibly none.
                MsgBox(ex.Message)
            End Try
        End Using

        'SET UP ADDRESS DATAVIEW FOR FACILITY LOOKUP
        dvAddressFacility = New DataView(tblAddress)
        ' Each lookup type gets its own DataView, so each binding source can filter one view
        ' without changing the rows the other views see.
        bsAddressFacility.DataSource = dvAddressFacility
        ' Only rows whose ADDRESS_TYPE is exactly 'F' pass this filter. A row typed 'A' stays in
        ' tblAddress but is absent from this list.
        bsAddressFacility.Filter = "ADDRESS_TYPE='F'"
        With lupFacility
            .Properties.DataSource = bsAddressFacility
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With

        'SET UP ADDRESS DATAVIEW FOR ATTORNEY LOOKUP
        dvAddressAttorney = New DataView(tblAddress)
        bsAddressAttorney.DataSource = dvAddressAttorney
        bsAddressAttorney.Filter = "ADDRESS_TYPE='A'"
        With lupAttorney
            .Properties.DataSource = dvAddressAttorney
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With

        'SET UP ADDRESS DATAVIEW FOR EMPLOYER LOOKUP
        dvAddressEmployer = New DataView(tblAddress)
        bsAddressEmployer.DataSource = dvAddressEmployer
        bsAddressEmployer.Filter = "ADDRESS_TYPE='E'"
        With lupEmployer
            .Properties.DataSource = dvAddressEmployer
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With

        'SET UP ADDRESS DATAVIEW FOR REFERRING LOOKUP
        dvAddressReferring = New DataView(tblAddress)
        bsAddressReferring.DataSource = dvAddressReferring
        bsAddressReferring.Filter = "ADDRESS_TYPE='R'"
        ' The six provider lookups from here down share the single dvAddressReferring view. A sort
        ' or RowFilter set on that view shows up in all six at once.
        With lupReferringProvider
            .Properties.DataSource = dvAddressReferring
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With
        With lupSupervisingProvider
            .Properties.DataSource = dvAddressReferring
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With
        With lupPCP
            .Properties.DataSource = dvAddressReferring
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With
        With lupOperatingProvider
            .Properties.DataSource = dvAddressReferring
            ' The operating provider shows QCODE, while the other provider lookups over the same
            ' view show FULL_NAME. All of them store UID as the value.
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With
        With lupPurchasedServicesProvider
            .Properties.DataSource = dvAddressReferring
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With
        With lupOrderingProvider
            .Properties.DataSource = dvAddressReferring
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With
        ' One array instance is assigned to all ten lookups, so changing an element of it later
        ' changes the search columns of every one of them.
        Dim searchColumns() As String = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "ADDRESS1", "CITY"}
        lupLocation.SearchColumns = searchColumns
        lupFacility.SearchColumns = searchColumns
        lupAttorney.SearchColumns = searchColumns
        lupEmployer.SearchColumns = searchColumns
        lupReferringProvider.SearchColumns = searchColumns
        lupSupervisingProvider.SearchColumns = searchColumns
        lupPCP.SearchColumns = searchColumns
        lupOperatingProvider.SearchColumns = searchColumns
        lupPurchasedServicesProvider.SearchColumns = searchColumns
        lupOrderingProvider.SearchColumns = searchColumns
    End Sub

    ''' <summary>
    ''' Unlike the address loader, this one filters in SQL and returns only active 'L' rows, with
    ''' the contact columns the location lookup needs.
    ''' </summary>
    Sub LoadLocationLookup()

        tblLocation = New DataTable
        ' In SQL, NULL <> 1 is not true, so a location whose INACTIVE is NULL is left out along
        ' with those set to 1. Only rows holding a non-NULL value other than 1 are returned.
        Using cmdLocation = New SqlClient.SqlCommand("SELECT [QCODE],[FULL_NAME],[ADDRESS1],[ADDRESS2],[CITY],[STATE],[ZIP],[PHONE],[EXT],[FAX],[MOBILE],[NPI], [UID] FROM [ADDRESS] WHERE [ADDRESS_TYPE] = 'L' AND ([INACTIVE] <> 1) ORDER BY QCODE", cnLocal)
            Try
                Using rdr = cmdLocation.ExecuteReader
                    tblLocation.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        With lupLocation
            .Properties.DataSource = tblLocation
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .Properties.BestFitMode = BestFitMode.BestFitResizePopup
        End With

    End Sub

    ''' <summary>
    ''' Loads the small code/description lists. Most go into DataTables bound to lookups, the date
    ''' types go into parallel lists and a grid combo column, and the NDC unit types go into an
    ''' autocomplete collection.
    ''' </summary>
    Sub LoadPicklistLookups()

        'LOAD BILLCAT1 CODES
        tblBillCat1 = New DataTable
        ' The list is picked through its header QCODE. If no header has that QCODE, the subquery
        ' yields NULL and no items match. If two headers share it, SQL Server raises an error,
        ' which is caught below and leaves the table empty.
        Using cmdBillCat1 = New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE='BILLCAT1') ORDER BY QCODE", cnLocal)
            Try
                Using rdr = cmdBillCat1.ExecuteReader
                    tblBillCat1.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        With lupBillingCat1.Properties
            .DataSource = tblBillCat1
            .DisplayMember = "DESCRIPTION"
            ' The lookup stores the QCODE and shows the DESCRIPTION, so saved values are codes,
            ' not text.
            .ValueMember = "QCODE"
            .BestFitMode = BestFitMode.BestFitResizePopup
        End With

        'LOAD BILLCAT2 CODES
        tblBillCat2 = New DataTable
        Using cmdBillCat2 = New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE='BILLCAT2') ORDER BY QCODE", cnLocal)
            Try
                Using rdr = cmdBillCat2.ExecuteReader
                    tblBillCat2.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        With lupBillingCat2.Properties
            .DataSource = tblBillCat2
            .DisplayMember = "DESCRIPTION"
            .ValueMember = "QCODE"
            .BestFitMode = BestFitMode.BestFitResizePopup
        End With

        'LOAD DATE TYPE CODES
        lstDateTypes = New List(Of String)
        lstDateQualifers = New List(Of String)
        ' The column is looked up by the designer column's index, so this cast expects that column
        ' to be a DataGridViewComboBoxColumn.
        Dim cboDateType As DataGridViewComboBoxColumn = flxClaimDates.Columns(colDateType.Index)
        ' This list and the ones after it are picked by a fixed PICKLIST_UID rather than by header
        ' QCODE like the two lists above.
        Using cmdDateTypes As New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 2 ORDER BY DESCRIPTION", cnLocal)
            Try
                Using rdr = cmdDateTypes.ExecuteReader
                    ' The three Adds keep the combo items, lstDateTypes and lstDateQualifers in
                    ' step. The third row read, for example, sits at index 2 in both lists, so a
                    ' description's index gives its qualifier code.
                    While rdr.Read
                        cboDateType.Items.Add(rdr("DESCRIPTION").ToString)
                        lstDateTypes.Add(rdr("DESCRIPTION").ToString)
                        lstDateQualifers.Add(rdr("QCODE").ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using


        'LOAD INSURANCE TYPES FOR INSURANCE TAB AND CLAIM FILTER
        tblInsTypes = New DataTable
        Using cmdInsTypes = New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 4 ORDER BY QCODE", cnLocal)
            Try
                Using rdr = cmdInsTypes.ExecuteReader
                    tblInsTypes.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' The three insurance-type lookups share one DataTable, so the same rows back each of
        ' them.
        With lupPrimaryInsType
            .Properties.DataSource = tblInsTypes
            .Properties.DisplayMember = "DESCRIPTION"
            .Properties.ValueMember = "QCODE"
        End With
        With lupSecondaryInsType
            .Properties.DataSource = tblInsTypes
            .Properties.DisplayMember = "DESCRIPTION"
            .Properties.ValueMember = "QCODE"
        End With
        With lupTertiaryInsType
            .Properties.DataSource = tblInsTypes
            .Properties.DisplayMember = "DESCRIPTION"
            .Properties.ValueMember = "QCODE"
        End With

        'LOAD MSP REASON CODES
        tblMSPReasons = New DataTable
        Using cmdMSPReasons = New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 5 ORDER BY QCODE", cnLocal)
            Try
                Using rdr = cmdMSPReasons.ExecuteReader
                    tblMSPReasons.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        With lupMSPReason
            .Properties.DataSource = tblMSPReasons
            .Properties.DisplayMember = "DESCRIPTION"
            .Properties.ValueMember = "QCODE"
        End With

        'LOAD NDC UNIT TYPES
        acsNDCUnitType = New AutoCompleteStringCollection
        ' Only the first column is read, and it goes into a string collection for textbox
        ' autocomplete rather than into a lookup.
        Using cmdUnitType = New SqlClient.SqlCommand("SELECT QCODE FROM [PICKLIST_ITEMS] WHERE PICKLIST_UID=14 ORDER BY QCODE", cnLocal)
            Try
                Using rdr = cmdUnitType.ExecuteReader
                    While rdr.Read
                        acsNDCUnitType.Add(rdr(0).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        lupBillingCat1.SearchColumns = {"QCODE", "DESCRIPTION"}
        lupBillingCat2.SearchColumns = {"QCODE", "DESCRIPTION"}
        lupPrimaryInsType.SearchColumns = {"QCODE", "DESCRIPTION"}
        lupSecondaryInsType.SearchColumns = {"QCODE", "DESCRIPTION"}
        lupTertiaryInsType.SearchColumns = {"QCODE", "DESCRIPTION"}
        lupMSPReason.SearchColumns = {"QCODE", "DESCRIPTION"}

    End Sub

    ''' <summary>
    ''' Builds one insurance query that carries, for each of the three claim-form and three
    ''' transmit-form slots, the name of the REPORT_HEADER row that slot points to.
    ''' </summary>
    Sub LoadInsuranceLookups()

        Dim strSQL As String = "SELECT INSURANCE.QCODE, INSURANCE.NAME, INSURANCE.ADDRESS, INSURANCE.CITY, INSURANCE.STATE, INSURANCE.ZIP, INSURANCE.PHONE, INSURANCE.FAX, INSURANCE.INSURANCE_TYPE, INSURANCE.Group_Name, "
        strSQL &= " INSURANCE.Fee_Schedule, INSURANCE.UID, INSURANCE.CLAIM_FORM1, INSURANCE.CLAIM_FORM2, INSURANCE.CLAIM_FORM3, INSURANCE.XMIT_FORM1, INSURANCE.XMIT_FORM2, INSURANCE.XMIT_FORM3, CF1.Name AS CLAIM_FORM1_NAME, CF2.Name AS CLAIM_FORM2_NAME, CF3.Name AS CLAIM_FORM3_NAME, XMIT1.Name AS XMIT_FORM1_NAME, "
        ' Each slot joins its own REPORT_HEADER alias with a LEFT OUTER JOIN. An insurance row
        ' with an empty or unmatched slot is still returned, and that slot's *_NAME column is
        ' NULL.
        strSQL &= " XMIT2.Name AS XMIT_FORM2_NAME, XMIT3.Name AS XMIT_FORM3_NAME FROM INSURANCE LEFT OUTER JOIN REPORT_HEADER AS CF3 ON INSURANCE.CLAIM_FORM3 = CF3.UID LEFT OUTER JOIN "
        strSQL &= " REPORT_HEADER AS CF2 ON INSURANCE.CLAIM_FORM2 = CF2.UID LEFT OUTER JOIN REPORT_HEADER AS CF1 ON INSURANCE.CLAIM_FORM1 = CF1.UID LEFT OUTER JOIN "
        strSQL &= "REPORT_HEADER AS XMIT3 ON INSURANCE.XMIT_FORM3 = XMIT3.UID LEFT OUTER JOIN REPORT_HEADER AS XMIT2 ON INSURANCE.XMIT_FORM2 = XMIT2.UID LEFT OUTER JOIN "
        strSQL &= "REPORT_HEADER AS XMIT1 ON INSURANCE.XMIT_FORM1 = XMIT1.UID ORDER BY INSURANCE.QCODE"

        tblInsurance = New DataTable
        Using cmdIns = New SqlClient.SqlCommand(strSQL, cnLocal)
            Try
                Using rdr = cmdIns.ExecuteReader
                    tblInsurance.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' The primary, secondary and tertiary insurance lookups share tblInsurance. Each one shows
        ' NAME and stores UID.
        With lupPrimaryInsurance.Properties
            .DataSource = tblInsurance
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With
        With lupSecondaryInsurance.Properties
            .DataSource = tblInsurance
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With
        With lupTertiaryInsurance.Properties
            .DataSource = tblInsurance
            .DisplayMember = "NAME"
            .ValueMember = "UID"
        End With

        lupPrimaryInsurance.SearchColumns = {"QCODE", "NAME", "ADDRESS", "CITY", "CLAIM_PAYER_ID"}
        lupSecondaryInsurance.SearchColumns = {"QCODE", "NAME", "ADDRESS", "CITY", "CLAIM_PAYER_ID"}
        lupTertiaryInsurance.SearchColumns = {"QCODE", "NAME", "ADDRESS", "CITY", "CLAIM_PAYER_ID"}

    End Sub

    ''' <summary>
    ''' Runs no query. It binds to the global g_tblDxCodes, so the codes must already be loaded
    ''' there, and edits to that table show up here. The edit value is made of QCODEs, with
    ''' DESCRIPTION as the shown text.
    ''' </summary>
    Sub LoadDiagnosisCodes()

        tknDxCodes.Properties.DataSource = g_tblDxCodes
        tknDxCodes.Properties.DisplayMember = "DESCRIPTION"
        tknDxCodes.Properties.ValueMember = "QCODE"

    End Sub

    ''' <summary>
    ''' Refills the place-of-service table each time it is called. The grid editor is configured
    ''' only when it has no data source yet.
    ''' </summary>
    Sub LoadPOSCodes(Optional iInsertUID As Integer = -1, Optional iRowVisibleIndex As Integer = -1)

        tblPOS = New DataTable
        Using cmdInsTypes = New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE [PICKLIST_UID]=13 ORDER BY QCODE", cnLocal)
            Try
                Using rdr = cmdInsTypes.ExecuteReader
                    tblPOS.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' DataSource is Nothing only before the first call has run. A later call goes to the Else
        ' branch even if the first load left tblPOS empty, because an empty DataTable is still not
        ' Nothing.
        If rilupPOS.DataSource Is Nothing Then

            With rilupPOS
                .DataSource = tblPOS
                .PopupWidth = 600
                .DisplayMember = "QCODE"
                ' Display and value are both QCODE, so the grid cell holds and shows the code
                ' itself.
                .ValueMember = "QCODE"
                .NullText = ""
                .TextEditStyle = TextEditStyles.Standard
                ' Mouse-wheel scrolling over the cell is turned off, so scrolling past it cannot
                ' change the selected code.
                .AllowMouseWheel = False
                .SelectFirstRowOnEnterKey = DefaultBoolean.True
                .SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
            End With
            ' The handlers are attached only on this first-time path. Attaching them again on a
            ' reload would make each handler run twice for every event.
            AddHandler rilupPOS.EditValueChanged, AddressOf rilupPOS_EditValueChanged
            AddHandler rilupPOS.PopupFilter, AddressOf rilupPOS_PopupFilter
            AddHandler rilupPOS.KeyDown, AddressOf rilupPOS_KeyDown
            ' The item is registered with the grid before the POS column is pointed at it.
            gridDetails.RepositoryItems.Add(rilupPOS)
            viewDetails.Columns("POS").ColumnEdit = rilupPOS

        Else

            ' The editor, handlers and column binding are kept, and only the rows change to the
            ' freshly loaded table.
            rilupPOS.DataSource = tblPOS

        End If

    End Sub

End Class
