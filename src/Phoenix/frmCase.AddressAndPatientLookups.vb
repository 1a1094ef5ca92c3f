' Loads address, provider and patient rows from the local database into DataTables and binds them
' to the case form's lookup editors. Each load method replaces its table, then points the lookups
' at it. Address rows go through four filtered DataViews so that one query serves attorney,
' referring, facility and employer lookups. Each QuickEdit or QuickAdd handler opens an address,
' provider or patient form as a child of frmMain2, passing the lookup's current UID, or -1
' together with the lookup itself. A load method must run before its lookups have data, and
' cnLocal must already be open when it runs.
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds tblAddress on every call and rebinds every address lookup, so calling it again
    ''' refreshes all of them from one query.
    ''' </summary>
    Public Sub LoadAddressLookups()

        'load the address lookups
        tblAddress = New DataTable

        'load the referent lookups
        Using cmd As New SqlClient.SqlCommand("SELECT [QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[NPI],[UID],[ADDRESS_TYPE] FROM [ADDRESS] ORDER BY QCODE", cnLocal)
            ' If the query fails, the error is shown and the method carries on binding an empty or
            ' partly filled table, so the lookups stay usable but may list nothing.
            Try
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader
                    ' DataTable.Load takes its column schema from the reader, so the column names
                    ' in the SELECT are the ones the filters, DisplayMember, ValueMember and
                    ' SearchColumns below refer to.
                    tblAddress.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' Each BindingSource gets its own DataView because a BindingSource filter is applied to
        ' the view under it; with one shared view, the last filter set would hide the other types'
        ' rows from every lookup.
        dvAddressAttorney = New DataView(tblAddress)
        dvAddressReferring = New DataView(tblAddress)
        dvAddressFacility = New DataView(tblAddress)
        dvAddressEmployer = New DataView(tblAddress)


        bsAddressAttorney.DataSource = dvAddressAttorney
        ' Rows split by type code: 'A' feeds the two attorney lookups, 'R' feeds five provider
        ' lookups, 'F' the facility lookup and 'E' both employer lookups; a row with any other
        ' ADDRESS_TYPE appears in none of them.
        bsAddressAttorney.Filter = "ADDRESS_TYPE='A'"
        bsAddressReferring.DataSource = dvAddressReferring
        bsAddressReferring.Filter = "ADDRESS_TYPE='R'"
        bsAddressFacility.DataSource = dvAddressFacility
        bsAddressFacility.Filter = "ADDRESS_TYPE='F'"
        bsAddressEmployer.DataSource = dvAddressEmployer
        bsAddressEmployer.Filter = "ADDRESS_TYPE='E'"

        'load the address lookups from bsAddress
        With lupCaseAttorney
            ' Both attorney lookups share this one source and its filter.
            .Properties.DataSource = bsAddressAttorney
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            ' With UID as the value member, EditValue holds the row's UID, and the QuickEdit
            ' handlers below pass that UID to the edit form.
            .Properties.ValueMember = "UID" 'UID number
            .SearchColumns = New String() {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"} 'customize order/fields to search
        End With
        ' The RP attorney lookup binds the same attorney source, so both attorney lookups list the
        ' same rows.
        With lupRPAttorney
            .Properties.DataSource = bsAddressAttorney
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .SearchColumns = New String() {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"} 'customize order/fields to search
        End With

        With lupCaseEmployer
            .Properties.DataSource = bsAddressEmployer
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            ' PopulateColumns builds one dropdown column per field of the bound source, here all
            ' seven queried fields.
            .Properties.PopulateColumns()
            .SearchColumns = New String() {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"} 'customize order/fields to search
        End With
        ' Shares bsAddressEmployer with lupCaseEmployer, so a change to that source's filter
        ' changes both lists.
        With lupRPEmployer
            .Properties.DataSource = bsAddressEmployer
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .SearchColumns = New String() {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"} 'customize order/fields to search
        End With
        With lupCaseFacility
            .Properties.DataSource = bsAddressFacility
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .Properties.PopulateColumns()
            .SearchColumns = New String() {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"} 'customize order/fields to search
        End With

        ' The referring, supervising, operating, ordering and purchased service lookups all bind
        ' bsAddressReferring and therefore all list the same 'R' rows.
        With lupCaseReferringProvider
            .Properties.DataSource = bsAddressReferring
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .Properties.PopulateColumns()
            .SearchColumns = New String() {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"} 'customize order/fields to search
        End With
        With lupCaseSupervisingProvider
            .Properties.DataSource = bsAddressReferring
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .Properties.PopulateColumns()
            .SearchColumns = New String() {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"} 'customize order/fields to search
        End With

        With lupCaseoperatingProvider
            .Properties.DataSource = bsAddressReferring
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .Properties.PopulateColumns()
            .SearchColumns = New String() {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"} 'customize order/fields to search
        End With
        With lupCaseOrderingProvider
            .Properties.DataSource = bsAddressReferring
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .Properties.PopulateColumns()
            .SearchColumns = New String() {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"} 'customize order/fields to search
        End With
        With lupCasePurchasedServiceProvider
            .Properties.DataSource = bsAddressReferring
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .Properties.PopulateColumns()
            .SearchColumns = New String() {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"} 'customize order/fields to search
        End With

    End Sub

    ''' <summary>
    ''' QuickEdit opens the address form for type 'A' with the UID currently selected in the lookup;
    ''' Show is non-modal, so the case form stays usable while it is open.
    ''' </summary>
    Private Sub lupCaseAttorney_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseAttorney.QuickEdit
        Dim frmNew As New frmAddresses("A", lupCaseAttorney.EditValue, Me, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' QuickAdd differs from QuickEdit in two arguments: -1 takes the place of a UID, and the
    ''' lookup control is passed in place of Nothing.
    ''' </summary>
    Private Sub lupCaseAttorney_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseAttorney.QuickAdd
        Dim frmNew As New frmAddresses("A", -1, Me, lupCaseAttorney)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub
    ''' <summary>
    ''' The RP attorney handlers follow the same pattern with type 'A' and their own lookup's
    ''' EditValue.
    ''' </summary>
    Private Sub lupRPAttorney_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupRPAttorney.QuickEdit
        Dim frmNew As New frmAddresses("A", lupRPAttorney.EditValue, Me, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupRPAttorney_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupRPAttorney.QuickAdd
        Dim frmNew As New frmAddresses("A", -1, Me, lupRPAttorney)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' Employer handlers pass type 'E', matching the filter on the source these lookups bind.
    ''' </summary>
    Private Sub lupCaseEmployer_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseEmployer.QuickEdit
        Dim frmNew As New frmAddresses("E", lupCaseEmployer.EditValue, Me, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupCaseEmployer_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseEmployer.QuickAdd
        Dim frmNew As New frmAddresses("E", -1, Me, lupCaseEmployer)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupRPEmployer_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupRPEmployer.QuickEdit
        Dim frmNew As New frmAddresses("E", lupRPEmployer.EditValue, Me, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupRPEmployer_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupRPEmployer.QuickAdd
        Dim frmNew As New frmAddresses("E", -1, Me, lupRPEmployer)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' Facility handlers pass type 'F', the code the facility lookup is filtered on.
    ''' </summary>
    Private Sub lupCaseFacility_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseFacility.QuickEdit
        Dim frmNew As New frmAddresses("F", lupCaseFacility.EditValue, Me, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupCaseFacility_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseFacility.QuickAdd
        Dim frmNew As New frmAddresses("F", -1, Me, lupCaseFacility)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' Every provider-role lookup fed by bsAddressReferring opens the address form with type 'R'.
    ''' </summary>
    Private Sub lupCaseReferringProvider_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseReferringProvider.QuickEdit
        Dim frmNew As New frmAddresses("R", lupCaseReferringProvider.EditValue, Me, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupCaseReferringProvider_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseReferringProvider.QuickAdd
        Dim frmNew As New frmAddresses("R", -1, Me, lupCaseReferringProvider)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupCaseSupervisingProvider_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseSupervisingProvider.QuickEdit
        Dim frmNew As New frmAddresses("R", lupCaseSupervisingProvider.EditValue, Me, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupCaseSupervisingProvider_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseSupervisingProvider.QuickAdd
        Dim frmNew As New frmAddresses("R", -1, Me, lupCaseSupervisingProvider)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' The PCP lookup's handlers also open the address form with type 'R'.
    ''' </summary>
    Private Sub lupCasePCP_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCasePCP.QuickEdit
        Dim frmNew As New frmAddresses("R", lupCasePCP.EditValue, Me, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupCasePCP_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCasePCP.QuickAdd
        Dim frmNew As New frmAddresses("R", -1, Me, lupCasePCP)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds tblProvider from the PROVIDER table on each call and binds it to the default
    ''' provider lookup.
    ''' </summary>
    Public Sub LoadProviderLookups()

        tblProvider = New DataTable

        Using cmd As New SqlClient.SqlCommand("SELECT [QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[NPI],[UID] FROM [PROVIDER] ORDER BY QCODE", cnLocal)
            ' Same failure handling as the address load: the message is shown and the lookup is
            ' bound to whatever the table holds.
            Try
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader
                    tblProvider.Load(reader)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        With lupCaseDefaultProvider
            ' Bound straight to the DataTable with no BindingSource or filter, so every provider
            ' row is listed.
            .Properties.DataSource = tblProvider
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            ' Only QCODE and FULL_NAME are searched here, although LAST_NAME, FIRST_NAME and NPI
            ' are loaded as well.
            .SearchColumns = New String() {"QCODE", "FULL_NAME"} 'customize order/fields to search
        End With

    End Sub
    ''' <summary>
    ''' frmProvider takes the UID as its first argument and no type code; both provider handlers
    ''' pass -2 as the last argument.
    ''' </summary>
    Private Sub lupCaseDefaultProvider_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseDefaultProvider.QuickEdit
        Dim frmNew As New frmProvider(lupCaseDefaultProvider.EditValue, Me, Nothing, -2)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupCaseDefaultProvider_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseDefaultProvider.QuickAdd
        ' As with addresses, the add path passes -1 for the UID and hands over the lookup instead
        ' of Nothing.
        Dim frmNew As New frmProvider(-1, Me, lupCaseDefaultProvider, -2)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds tblPatLookup from the PATIENT table on each call and binds it to the four patient
    ''' lookups.
    ''' </summary>
    Public Sub LoadPatientLookups()

        'load the patient lookups
        tblPatLookup = New DataTable

        'load the referent lookups
        Using cmd As New SqlClient.SqlCommand("SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[NICKNAME],[DOB],[ADDRESS],[ADDRESS2],[CITY],[STATE],[ZIP], " _
                                              & "CASE SEX WHEN 1 then 'Male' When 0 then 'Female' ELSE 'Unknown' end as Gender, [LName] + ', ' + [Fname] + ' ' + ISNULL([Middle], '') as FULL_NAME, UID " _
                                              & "FROM [PATIENT] ORDER BY QCODE", cnLocal)
            ' The query derives two columns. Gender maps SEX 1 to 'Male', 0 to 'Female', and
            ' anything else, NULL included, to 'Unknown'. FULL_NAME joins the names, and a NULL
            ' middle name becomes an empty string. For example, LName 'Roe', Fname 'Al' and Middle
            ' NULL give 'Roe, Al ', with a trailing space. A NULL last or first name still makes
            ' FULL_NAME NULL under SQL Server's default + semantics.
            Try
                Using reader As SqlClient.SqlDataReader = cmd.ExecuteReader
                    tblPatLookup.Load(reader)
                End Using
            Catch ex As Exception
                ' A failed query is reported and the patient lookups are bound to an empty or
                ' partly filled table.
                MsgBox(ex.Message)
            End Try
        End Using

        'phxLookupEdit
        With lupRPPatient
            ' All four patient lookups share tblPatLookup directly, with no filter, so they list
            ' the same rows.
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            ' Gender is loaded but is not a search column, so typing 'Male' does not match on it.
            .SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS", "ADDRESS2", "CITY", "STATE", "ZIP", "FULL_NAME"} 'customize order/fields to search
        End With

        With lupCasePrimarySubscriberPatient
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS", "ADDRESS2", "CITY", "STATE", "ZIP", "FULL_NAME"} 'customize order/fields to search
        End With

        With lupCaseSecondarySubscriberPatient
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS", "ADDRESS2", "CITY", "STATE", "ZIP", "FULL_NAME"} 'customize order/fields to search
        End With
        With lupCaseTertiarySubscriberPatient
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE" 'what is displayed in the text box
            .Properties.ValueMember = "UID" 'UID number
            .SearchColumns = New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS", "ADDRESS2", "CITY", "STATE", "ZIP", "FULL_NAME"} 'customize order/fields to search
        End With
    End Sub

    ''' <summary>
    ''' Patient QuickEdit passes the selected UID, this form and two Nothing arguments to
    ''' frmPatient.
    ''' </summary>
    Private Sub lupCaseReferringPatient_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseReferringPatient.QuickEdit
        Dim frmNew As New frmPatient(lupCaseReferringPatient.EditValue, Me, Nothing, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupCaseReferringPatient_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseReferringPatient.QuickAdd
        ' The add path passes -1 and the lookup itself as the third argument; the fourth stays
        ' Nothing.
        Dim frmNew As New frmPatient(-1, Me, lupCaseReferringPatient, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub
    Private Sub lupRPPatient_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupRPPatient.QuickEdit
        Dim frmNew As New frmPatient(lupRPPatient.EditValue, Me, Nothing, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupRPPatient_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupRPPatient.QuickAdd
        Dim frmNew As New frmPatient(-1, Me, lupRPPatient, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub
    ''' <summary>
    ''' The Handles clause, not the method name, ties this handler to
    ''' lupCasePrimarySubscriberPatient, so the shortened name has no effect on wiring.
    ''' </summary>
    Private Sub lupCasePriSubscriberPatient_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCasePrimarySubscriberPatient.QuickEdit
        Dim frmNew As New frmPatient(lupCasePrimarySubscriberPatient.EditValue, Me, Nothing, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupCasePriSubscriberPatient_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCasePrimarySubscriberPatient.QuickAdd
        Dim frmNew As New frmPatient(-1, Me, lupCasePrimarySubscriberPatient, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub
    ''' <summary>
    ''' Secondary subscriber handlers repeat the primary pattern for
    ''' lupCaseSecondarySubscriberPatient.
    ''' </summary>
    Private Sub lupCaseSecSubscriberPatient_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseSecondarySubscriberPatient.QuickEdit
        Dim frmNew As New frmPatient(lupCaseSecondarySubscriberPatient.EditValue, Me, Nothing, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    Private Sub lupCaseSecSubscriberPatient_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseSecondarySubscriberPatient.QuickAdd
        Dim frmNew As New frmPatient(-1, Me, lupCaseSecondarySubscriberPatient, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub
    Private Sub lupCaseTerSubscriberPatient_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseTertiarySubscriberPatient.QuickEdit
        Dim frmNew As New frmPatient(lupCaseTertiarySubscriberPatient.EditValue, Me, Nothing, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub

    ''' <summary>
    ''' The tertiary subscriber QuickAdd is the last handler and uses the same -1 and lookup
    ''' arguments as the other add paths.
    ''' </summary>
    Private Sub lupCaseTerSubscriberPatient_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseTertiarySubscriberPatient.QuickAdd
        Dim frmNew As New frmPatient(-1, Me, lupCaseTertiarySubscriberPatient, Nothing)
        frmNew.MdiParent = frmMain2
        frmNew.Show()
    End Sub


End Class
