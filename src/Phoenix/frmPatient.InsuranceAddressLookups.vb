' Connects the patient form's notes grid and its lookup editors to the database and to the child
' editing forms. The load routines read INSURANCE, ADDRESS and PROVIDER rows into form-level
' DataTables and bind them to lookup editors, so they must run before those lookups can show or
' resolve values. Rerunning a load routine replaces the table for every lookup bound to it. The
' quick-add and quick-edit buttons on the lookups open MDI child forms under frmMain2, passing -1
' for a new record or the lookup's current UID for an existing one. The notes handlers add, edit
' or delete PATIENT_NOTES rows, write an audit entry after a delete and reload the grid.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI

Partial Public Class frmPatient
  Inherits Form

''' <summary>
''' Picks the action by matching the pressed button against CustomHeaderButtons 0, 1 and 2 (add,
''' edit, delete), so the button order in the designer decides which action runs.
''' </summary>
Private Sub lcgPatientNotes_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgPatientNotes.CustomButtonClick

  If e.Button Is lcgPatientNotes.CustomHeaderButtons(0) Then
    'Add
    Dim frmPN As New frmPatientNotes
    ' A new note gets -1 as its id, mode "N" and no owner form, unlike EditNote, which passes the
    ' note UID, "E" and this form.
    frmPN.InitializeValues(iPtUID, -1, "N", Nothing)
    frmPN.MdiParent = frmMain2
    frmPN.Show()

  ElseIf e.Button Is lcgPatientNotes.CustomHeaderButtons(1) Then
    'Edit
    With flxPatientNotes
      ' All three checks must pass before editing: rows exist, a row is selected, and that row's
      ' UID cell is numeric. A row whose UID is blank or not a number does nothing, which also
      ' keeps the CInt in EditNote from failing.
      If .Rows.Count > 0 Then
        If .SelectedRows.Count > 0 Then
          If IsNumeric(.SelectedRows(0).Cells(colNoteUID.Index).Value) Then
            EditNote(.SelectedRows(0).Index)
          End If
        End If
      End If
    End With

  ElseIf e.Button Is lcgPatientNotes.CustomHeaderButtons(2) Then
    'Delete
    With flxPatientNotes
      If .Rows.Count > 0 Then
        If .SelectedRows.Count > 0 Then
          If IsNumeric(.SelectedRows(0).Cells(colNoteUID.Index).Value) Then
            ' The button styles 2 and 1 add up to 3, the Yes/No/Cancel set, so Yes can be
            ' returned. The third-button default makes Cancel the choice on Enter, and any answer
            ' but Yes leaves the note in place.
            Dim response As MsgBoxResult = MsgBox("Are you sure you wish to PERMANENTLY delete this patient note? This cannot be undone!", vbAbortRetryIgnore + vbOKCancel + vbDefaultButton3, "Confirm Delete")
            If response = vbYes Then
              ' Runs on the shared cnLocal connection, which must already be open; the UID is sent
              ' as a parameter taken straight from the selected cell.
              Using cmd As New SqlClient.SqlCommand("DELETE FROM PATIENT_NOTES WHERE UID=@UID", cnLocal)
                cmd.Parameters.AddWithValue("@UID", .SelectedRows(0).Cells(colNoteUID.Index).Value)
                Try
                  cmd.ExecuteNonQuery()
                Catch ex As Exception
                  MsgBox(ex.Message)
                  ' A failed delete stops here, so no audit entry is written and the grid is not
                  ' reloaded.
                  Return
                End Try
              End Using
              ' The audit text reads the UID and title from the selected row, so this has to come
              ' before LoadPatientNotes, which rebuilds the grid rows.
              AuditTrail("PATIENT", "D", "PATIENT_NOTES", .SelectedRows(0).Cells(colNoteUID.Index).Value, "Deleted note for " & txtQCode.Text & " with Title: " & .SelectedRows(0).Cells(colNoteTitle.Index).Value, "", "", "")
              LoadPatientNotes()
            End If
          End If
        End If
      End If
    End With

  End If

End Sub

''' <summary>
''' Opens the notes form for the row at iRow in edit mode; callers pass a row whose UID cell has
''' already been checked as numeric, since CInt would throw otherwise.
''' </summary>
Private Sub EditNote(ByVal iRow As Integer)
  Dim frmPN As frmPatientNotes
  frmPN = New frmPatientNotes
  frmPN.InitializeValues(iPtUID, CInt(flxPatientNotes.Rows(iRow).Cells(colNoteUID.Index).Value), "E", Me)
  frmPN.MdiParent = frmMain2
  frmPN.Show()
End Sub

#Region "Patient Lookups"

#Region "Find Patient Code"

''' <summary>
''' Enter moves on to the last name, and F3 runs the same lookup as the lookup button, handing it
''' this key event as its arguments.
''' </summary>
Private Sub txtQCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQCode.KeyDown
  Select Case e.KeyValue
    Case Keys.Enter
      ''on enter when in qcode, set the focus ot the last name
      txtLastName.Focus()
    Case Keys.F3
      cmdLookup_Click(sender, e)
  End Select
End Sub

''' <summary>
''' Tab is caught on key up, so after leaving the code box focus lands on the last name field.
''' </summary>
Private Sub txtQCode_KeyUp(sender As Object, e As KeyEventArgs) Handles txtQCode.KeyUp
  If e.KeyCode = Keys.Tab Then
    txtLastName.Focus()
  End If
End Sub

#End Region ' "Find Patient Code"


#End Region ' " Patient Lookups "

#Region "Insurance Lookups"
''' <summary>
''' Rebuilds tblInsurance from the INSURANCE table ordered by QCODE and binds it to all three case
''' insurance lookups, so primary, secondary and tertiary offer the same rows.
''' </summary>
Public Sub LoadInsuranceLookups()

  tblInsurance = New DataTable
' all fields needed for bound textboxes
  Using cmdInsurance As New SqlClient.SqlCommand("SELECT QCODE, NAME, ADDRESS, CITY, STATE, ZIP, PHONE, FAX, INSURANCE_TYPE, GROUP_NAME, UID FROM INSURANCE ORDER BY QCODE", cnLocal)
    ' On a query error the message is shown and the lookups are still bound, to a table holding
    ' whatever rows were read, possibly none.
    Try
      Using myReader As SqlClient.SqlDataReader = cmdInsurance.ExecuteReader
        tblInsurance.Load(myReader)
      End Using
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Using

  ' The lookup shows NAME but stores UID, so its EditValue is an insurance UID; every search
  ' column must be among those selected above.
  With lupCasePrimaryInsurance
    .Properties.DataSource = tblInsurance
    .Properties.DisplayMember = "NAME"
    .Properties.ValueMember = "UID"
    .SearchColumns = {"QCODE", "NAME", "ADDRESS", "CITY", "STATE", "ZIP", "PHONE", "GROUP_NAME"}
  End With

  With lupCaseSecondaryIns
    .Properties.DataSource = tblInsurance
    .Properties.DisplayMember = "NAME"
    .Properties.ValueMember = "UID"
    .SearchColumns = {"QCODE", "NAME", "ADDRESS", "CITY", "STATE", "ZIP", "PHONE", "GROUP_NAME"}
  End With

  With lupCaseTertiaryIns
    .Properties.DataSource = tblInsurance
    .Properties.DisplayMember = "NAME"
    .Properties.ValueMember = "UID"
    .SearchColumns = {"QCODE", "NAME", "ADDRESS", "CITY", "STATE", "ZIP", "PHONE", "GROUP_NAME"}
  End With

End Sub

''' <summary>
''' Quick add opens a blank insurance form (-1) and passes this form and the lookup that asked for
''' it.
''' </summary>
Private Sub lupCasePrimaryInsurance_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCasePrimaryInsurance.QuickAdd
  Dim frmInsurance As New frmInsurance(-1, Me, lupCasePrimaryInsurance)
  frmInsurance.MdiParent = frmMain2
  frmInsurance.Show()
End Sub

Private Sub lupCaseSecondaryInsurance_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseSecondaryIns.QuickAdd
  Dim frmInsurance As New frmInsurance(-1, Me, lupCaseSecondaryIns)
  frmInsurance.MdiParent = frmMain2
  frmInsurance.Show()
End Sub

Private Sub lupCaseTertiaryInsurance_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseTertiaryIns.QuickAdd
  Dim frmInsurance As New frmInsurance(-1, Me, lupCaseTertiaryIns)
  frmInsurance.MdiParent = frmMain2
  frmInsurance.Show()
End Sub

''' <summary>
''' Quick edit opens the insurance record whose UID is the lookup's current value, which CInt must
''' be able to convert to an integer; no target lookup is passed.
''' </summary>
Private Sub lupCasePrimaryInsurance_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCasePrimaryInsurance.QuickEdit
  Dim frmInsurance As New frmInsurance(CInt(lupCasePrimaryInsurance.EditValue), Me, Nothing)
  frmInsurance.MdiParent = frmMain2
  frmInsurance.Show()
End Sub

Private Sub lupCaseSecondaryIns_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseSecondaryIns.QuickEdit
  Dim frmInsurance As New frmInsurance(CInt(lupCaseSecondaryIns.EditValue), Me, Nothing)
  frmInsurance.MdiParent = frmMain2
  frmInsurance.Show()
End Sub

Private Sub lupCaseTertiaryIns_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseTertiaryIns.QuickEdit
  Dim frmInsurance As New frmInsurance(CInt(lupCaseTertiaryIns.EditValue), Me, Nothing)
  frmInsurance.MdiParent = frmMain2
  frmInsurance.Show()
End Sub
#End Region ' "Insurance Lookups"

#Region "Address List Lookups"

''' <summary>
''' Loads every ADDRESS row once and splits the rows by ADDRESS_TYPE into four filtered sources: 'A'
''' for the two attorney lookups, 'E' for the two employer lookups, 'F' for facility and 'R' for the
''' five provider lookups.
''' </summary>
Public Sub LoadAddressLookups()

  tblAddress = New DataTable
' all fields needed for bound textboxes
  Using cmdAddress As New SqlClient.SqlCommand("SELECT [QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[NPI],[UID],[ADDRESS_TYPE] FROM [ADDRESS] ORDER BY QCODE", cnLocal)
    Try
      Using myReader As SqlClient.SqlDataReader = cmdAddress.ExecuteReader
        tblAddress.Load(myReader)
      End Using
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Using

  ' Each type gets its own DataView because a BindingSource filter is applied to the view beneath
  ' it; if all four sources shared one view, only the last filter would stay in force.
  dvAddressAttorney = New DataView(tblAddress)
  dvAddressReferring = New DataView(tblAddress)
  dvAddressFacility = New DataView(tblAddress)
  dvAddressEmployer = New DataView(tblAddress)

  bsAddressAttorney.DataSource = dvAddressAttorney
  ' Lookups bound to the same source share its filter: referring, supervising, operating, ordering
  ' and purchased service providers all list only 'R' rows.
  bsAddressAttorney.Filter = "ADDRESS_TYPE='A'"
  bsAddressReferring.DataSource = dvAddressReferring
  bsAddressReferring.Filter = "ADDRESS_TYPE='R'"

  bsAddressFacility.DataSource = dvAddressFacility
  bsAddressFacility.Filter = "ADDRESS_TYPE='F'"
  bsAddressEmployer.DataSource = dvAddressEmployer
  bsAddressEmployer.Filter = "ADDRESS_TYPE='E'"

  With lupCaseAttorney
    .Properties.DataSource = bsAddressAttorney
    ' Addresses show their QCODE rather than a name, while the stored value is still the UID.
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"

    .SearchColumns = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"}
  End With

  With lupRPAttorney
    .Properties.DataSource = bsAddressAttorney
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"

    .SearchColumns = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"}
  End With

  With lupCaseEmployer
    .Properties.DataSource = bsAddressEmployer
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"
    ' PopulateColumns builds the dropdown columns from the bound fields, including ADDRESS_TYPE
    ' and UID; the lookups that skip it keep their existing column setup.
    .Properties.PopulateColumns()
    .SearchColumns = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"}
  End With

  With lupRPEmployer
    .Properties.DataSource = bsAddressEmployer
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"
    .SearchColumns = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"}
  End With

  With lupCaseFacility
    .Properties.DataSource = bsAddressFacility
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"
    .Properties.PopulateColumns()
    .SearchColumns = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"}
  End With

  With lupCaseReferringProvider
    .Properties.DataSource = bsAddressReferring
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"
    .Properties.PopulateColumns()
    .SearchColumns = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"}
  End With

  With lupCaseSupervisingProvider
    .Properties.DataSource = bsAddressReferring
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"
    .Properties.PopulateColumns()
    .SearchColumns = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"}
  End With

  With lupCaseoperatingProvider
    .Properties.DataSource = bsAddressReferring
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"
    .Properties.PopulateColumns()
    .SearchColumns = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"}
  End With

  With lupCaseOrderingProvider
    .Properties.DataSource = bsAddressReferring
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"
    .Properties.PopulateColumns()
    .SearchColumns = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"}
  End With

  With lupCasePurchasedServiceProvider
    .Properties.DataSource = bsAddressReferring
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"
    .Properties.PopulateColumns()
    .SearchColumns = {"QCODE", "FULL_NAME", "LAST_NAME", "FIRST_NAME", "NPI"}
  End With

End Sub

#Region "Address tab handlers"
' **** events here for the editing of the repository look ups
Private Sub lupCaseAttorney_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseAttorney.QuickEdit
  ' The type letter passed to the address form matches the filter letter of the source this lookup
  ' is bound to, here 'A' for attorneys.
  Dim frmAddresses As New frmAddresses("A", CInt(lupCaseAttorney.EditValue), Me, Nothing)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupCaseAttorney_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseAttorney.QuickAdd
  ' Quick add passes -1 for a new address plus the requesting lookup; quick edit passes the
  ' current UID and no lookup.
  Dim frmAddresses As New frmAddresses("A", -1, Me, lupCaseAttorney)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupRPAttorney_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupRPAttorney.QuickEdit
  Dim frmAddresses As New frmAddresses("A", CInt(lupRPAttorney.EditValue), Me, Nothing)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupRPAttorney_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupRPAttorney.QuickAdd
  Dim frmAddresses As New frmAddresses("A", -1, Me, lupRPAttorney)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupCaseEmployer_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseEmployer.QuickEdit
  Dim frmAddresses As New frmAddresses("E", CInt(lupCaseEmployer.EditValue), Me, Nothing)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupCaseEmployer_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseEmployer.QuickAdd
  Dim frmAddresses As New frmAddresses("E", -1, Me, lupCaseEmployer)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupRPEmployer_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupRPEmployer.QuickEdit
  Dim frmAddresses As New frmAddresses("E", CInt(lupRPEmployer.EditValue), Me, Nothing)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupRPEmployer_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupRPEmployer.QuickAdd
  Dim frmAddresses As New frmAddresses("E", -1, Me, lupRPEmployer)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupCaseFacility_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseFacility.QuickEdit
  Dim frmAddresses As New frmAddresses("F", CInt(lupCaseFacility.EditValue), Me, Nothing)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupCaseFacility_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseFacility.QuickAdd
  Dim frmAddresses As New frmAddresses("F", -1, Me, lupCaseFacility)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

''' <summary>
''' The referring, supervising and PCP lookups all open the address form with type 'R'.
''' </summary>
Private Sub lupCaseReferringProvider_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseReferringProvider.QuickEdit
  Dim frmAddresses As New frmAddresses("R", CInt(lupCaseReferringProvider.EditValue), Me, Nothing)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupCaseReferringProvider_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseReferringProvider.QuickAdd
  Dim frmAddresses As New frmAddresses("R", -1, Me, lupCaseReferringProvider)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupCaseSupervisingProvider_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseSupervisingProvider.QuickEdit
  Dim frmAddresses As New frmAddresses("R", CInt(lupCaseSupervisingProvider.EditValue), Me, Nothing)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupCaseSupervisingProvider_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCaseSupervisingProvider.QuickAdd
  Dim frmAddresses As New frmAddresses("R", -1, Me, lupCaseSupervisingProvider)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupCasePCP_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCasePCP.QuickEdit
  Dim frmAddresses As New frmAddresses("R", CInt(lupCasePCP.EditValue), Me, Nothing)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

Private Sub lupCasePCP_QuickAdd(sender As Object, e As AddNewValueEventArgs) Handles lupCasePCP.QuickAdd
  Dim frmAddresses As New frmAddresses("R", -1, Me, lupCasePCP)
  frmAddresses.MdiParent = frmMain2
  frmAddresses.Show()
End Sub

#End Region ' Address tab handlers

#End Region ' "Address List Lookups"

#Region "Medical Provider Lookups"

''' <summary>
''' Rebuilds tblProvider from the PROVIDER table and binds it to the default provider lookup alone;
''' as with the other loaders, a failed query is reported and leaves the table empty or partly
''' filled.
''' </summary>
Public Sub LoadProviderLookups()

  tblProvider = New DataTable
' all fields needed for bound textboxes
  Using cmdProvider As New SqlClient.SqlCommand("SELECT [QCODE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[NPI],[UID] FROM [PROVIDER] ORDER BY QCODE", cnLocal)
    Try
      Using myReader As SqlClient.SqlDataReader = cmdProvider.ExecuteReader
        tblProvider.Load(myReader)
      End Using
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Using

  With lupCaseDefaultProvider
    .Properties.DataSource = tblProvider
    .Properties.DisplayMember = "QCODE"
    .Properties.ValueMember = "UID"

    ' Only QCODE and FULL_NAME are searched, though the names and NPI are loaded too.
    .SearchColumns = {"QCODE", "FULL_NAME"}
  End With

End Sub

Private Sub lupCaseDefaultProvider_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseDefaultProvider.QuickEdit
  ' Opens the provider form on the lookup's current UID, converted with CInt, and passes no target
  ' lookup.
  Dim frmProvider As New frmProvider(CInt(Me.lupCaseDefaultProvider.EditValue), Me, Nothing, -2)
  frmProvider.MdiParent = frmMain2
  frmProvider.Show()
End Sub

#End Region ' "Medical Provider Lookups"

End Class
