' Loads AR status codes and guarantor rows from the local SQL connection into DataTables and binds
' them to the case form's lookup editors. The guarantor table is one shared DataTable bound to
' four editors. The quick-add and quick-edit buttons on those editors open picklist or guarantor
' forms as MDI children of frmMain2. A recursive walk attaches one change handler to the form's
' editors, and it, along with several direct handlers, sets the Save button from blnCanSave. An
' enabled Save button then serves as the unsaved-changes flag that cmdCancel_Click checks before
' closing.
Imports DevExpress.XtraEditors
Imports Newtonsoft.Json
Imports System.Data.SqlClient

Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    'Declare our lookup tables

    Public Sub LoadARStatusCodeLookups()
        Dim strSQL As String

        ' Each call builds a new table, so reloading replaces what the lookup showed before
        ' instead of appending to it.
        tblARStatusLookup = New DataTable("AR_STATUS")
        ' The subquery finds the header whose QCODE is ARSTATUS, so only that picklist's items
        ' load, sorted by code.
        strSQL = "SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE = 'ARSTATUS') ORDER BY PICKLIST_ITEMS.QCODE"
        Using cmd As New SqlCommand(strSQL, cnLocal)
            Try
                ' ExecuteReader needs cnLocal to be open already; if it is not, the Catch shows
                ' the error and the lookup is bound to an empty table.
                Using dr As SqlDataReader = cmd.ExecuteReader
                    tblARStatusLookup.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        lupArStatusCode.Properties.DataSource = tblARStatusLookup
        ' Display and value are both QCODE, so EditValue holds the code string itself rather than
        ' a row id.
        lupArStatusCode.Properties.DisplayMember = "QCODE"
        lupArStatusCode.Properties.ValueMember = "QCODE"
    End Sub
    Private Sub lupArStatusCode_QuickEdit(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles lupArStatusCode.QuickEdit
        ' The picklist code is passed with its single quotes included; QuickEdit and QuickAdd
        ' build this form with identical arguments.
        Dim frmAdd As New frmPicklists("'ARSTATUS'", Me, -1)
        frmAdd.MdiParent = frmMain2
        frmAdd.Show()
    End Sub
    Private Sub lupArStatusCode_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupArStatusCode.QuickAdd
        'Show the lookup form in "add" mode
        Dim frmAdd As New frmPicklists("'ARSTATUS'", Me, -1)
        frmAdd.MdiParent = frmMain2
        frmAdd.Show()
    End Sub

    Public Sub LoadGuarantorLookups()
        Dim strSQL As String
        tblGuarantorLookup = New DataTable

        ' Gender maps 1 to Male, 0 to Female and anything else, NULL included, to Unknown.
        ' FULL_NAME wraps first and middle names in ISNULL, so LNAME Smith, FNAME Ann and MIDDLE
        ' NULL give "Smith, Ann " with a trailing space. LNAME itself is not wrapped in ISNULL.
        strSQL = "SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[NICKNAME],[DOB],[ADDRESS1],[ADDRESS2],[CITY],[STATE],[ZIP], " _
               & "CASE GENDER WHEN 1 then 'Male' When 0 then 'Female' ELSE 'Unknown' end as Gender, " _
               & "[LName] + ', ' + ISNULL([Fname], '') + ' ' + ISNULL([Middle], '') as FULL_NAME, UID " _
               & " FROM [GUARANTOR]"

        Using cmd As New SqlCommand(strSQL, cnLocal)

            Try

                Using dr As SqlDataReader = cmd.ExecuteReader
                    tblGuarantorLookup.Load(dr)
                End Using

            Catch ex As Exception

                MsgBox(ex.Message)

            End Try

        End Using

        ' All four guarantor editors share this one DataTable and use UID as the value. Only this
        ' one displays QCODE; the subscriber editors display FULL_NAME.
        With lupRPGuarantor
            .Properties.DataSource = tblGuarantorLookup
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"


            'and our search columns.
            .SearchColumns = _
                New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS1", "ADDRESS2", "CITY", "STATE", "ZIP"}

        End With

        With lupCasePrimarySubscriberGuarantor
            .Properties.DataSource = tblGuarantorLookup
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"

            'and our search columns.
            .SearchColumns = _
                New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS1", "ADDRESS2", "CITY", "STATE", "ZIP"}

        End With
        'Do the same for our Secondary Subscriber
        With lupCaseSecondarySubscriberGuarantor
            .Properties.DataSource = tblGuarantorLookup
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"
            'and our search columns.
            .SearchColumns = _
                New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS1", "ADDRESS2", "CITY", "STATE", "ZIP"}
        End With

        With lupCaseTertiarySubscriberGuarantor
            .Properties.DataSource = tblGuarantorLookup
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"
            'and our search columns.
            .SearchColumns = _
                New String() {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS1", "ADDRESS2", "CITY", "STATE", "ZIP"}
        End With

    End Sub

    Private Sub lupRPGuarantor_QuickEdit(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles lupRPGuarantor.QuickEdit
        '2025JULY/AUG - ALLOWING FOR QUICK EDIT OF GUARANTOR WITHIN EACH SUBSCRIBER LINE
        Dim intUid As Integer = CType(lupRPGuarantor.EditValue, Integer)
        'Create instance of the QAdd dialog and pass the lookup.
        Dim frmQAdd As frmGuarantor = New frmGuarantor(intUid, Me, Nothing, "", "", "")
        frmQAdd.MdiParent = frmMain2
        frmQAdd.Show()
    End Sub
    Private Sub lupRPGuarantor_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupRPGuarantor.QuickAdd
        'Show the lookup form in "add" mode
        Dim intUid As Integer = -1

        'CHANGE TO SHOW AS MDI FORM ON TOP OF PATIENT
        Dim frmQAdd As frmGuarantor = New frmGuarantor(intUid, Me, lupRPGuarantor, "", "", "")
        frmQAdd.MdiParent = frmMain2
        frmQAdd.Show()


    End Sub

    Private Sub lupCasePriSubscriberGuarantor_QuickEdit(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles lupCasePrimarySubscriberGuarantor.QuickEdit
        ' Same pattern as the responsible-party guarantor: the selected UID is handed to
        ' frmGuarantor without an editor reference.
        Dim intUid As Integer = CType(lupCasePrimarySubscriberGuarantor.EditValue, Integer)
        'Create instance of the QAdd dialog and pass the lookup.
        Dim frmQAdd As frmGuarantor = New frmGuarantor(intUid, Me, Nothing, "", "", "")
        frmQAdd.MdiParent = frmMain2
        frmQAdd.Show()
    End Sub
    Private Sub lupCasePriSubscriberGuarantor_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCasePrimarySubscriberGuarantor.QuickAdd
        'Show the lookup form in "add" mode
        Dim intUid As Integer = -1

        'CHANGE TO SHOW AS MDI FORM ON TOP OF PATIENT
        Dim frmQAdd As frmGuarantor = New frmGuarantor(intUid, Me, lupCasePrimarySubscriberGuarantor, "", "", "")
        frmQAdd.MdiParent = frmMain2
        frmQAdd.Show()

    End Sub

    Private Sub lupCaseSecSubscriberGuarantor_QuickEdit(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles lupCaseSecondarySubscriberGuarantor.QuickEdit
        Dim intUid As Integer = CType(lupCaseSecondarySubscriberGuarantor.EditValue, Integer)
        'Create instance of the QAdd dialog and pass the lookup.
        Dim frmQAdd As frmGuarantor = New frmGuarantor(intUid, Me, Nothing, "", "", "")
        frmQAdd.MdiParent = frmMain2
        frmQAdd.Show()
    End Sub
    Private Sub lupCaseSecSubscriberGuarantor_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCaseSecondarySubscriberGuarantor.QuickAdd
        'Show the lookup form in "add" mode
        Dim intUid As Integer = -1

        'CHANGE TO SHOW AS MDI FORM ON TOP OF PATIENT
        Dim frmQAdd As frmGuarantor = New frmGuarantor(intUid, Me, lupCaseSecondarySubscriberGuarantor, "", "", "")
        frmQAdd.MdiParent = frmMain2
        frmQAdd.Show()

    End Sub

    Private Sub lupCaseTerSubscriberGuarantor_QuickEdit(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles lupCaseTertiarySubscriberGuarantor.QuickEdit
        Dim intUid As Integer = CType(lupCaseTertiarySubscriberGuarantor.EditValue, Integer)
        'Create instance of the QAdd dialog and pass the lookup.
        Dim frmQAdd As frmGuarantor = New frmGuarantor(intUid, Me, Nothing, "", "", "")
        frmQAdd.MdiParent = frmMain2
        frmQAdd.Show()
    End Sub
    Private Sub lupCaseTerSubscriberGuarantor_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCaseTertiarySubscriberGuarantor.QuickAdd
        'Show the lookup form in "add" mode
        Dim intUid As Integer = -1

        'CHANGE TO SHOW AS MDI FORM ON TOP OF PATIENT
        Dim frmQAdd As frmGuarantor = New frmGuarantor(intUid, Me, lupCaseTertiarySubscriberGuarantor, "", "", "")
        frmQAdd.MdiParent = frmMain2
        frmQAdd.Show()
    End Sub


    ''' <summary>
    ''' FORMERLY  known ao JCODE 'LUPCASEPRIMPLAN_SELECTED_INDEX CHANGED'
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cboCasePrimaryPlan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCasePrimaryPlan.SelectedIndexChanged

        ' This handler, like the txtQCode, ckAutoBill and lupArStatusCode handlers, sets the
        ' button without checking blnLoading, so it also acts while the form is being filled.
        cmdSave.Enabled = blnCanSave

    End Sub


    Private Sub txtCaseBillingCategoryCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCaseBillingCategoryCode.KeyDown

        If e.KeyValue = Keys.F3 Then

            ' frmLookup2 is a shared dialog configured per call; this query limits it to the
            ' BILLCAT1 picklist and returns QCODE.
            frmLookup2.InitializeValues("SELECT [QCODE],[DESCRIPTION] FROM [PICKLIST_ITEMS] WHERE PICKLIST_UID IN (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE= 'BILLCAT1') ORDER BY PICKLIST_ITEMS.QCODE", Me, "QCODE", "Please Select a Default Billing Category Code", "")
            If frmLookup2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen code is read from the global gloLookupResult only when the dialog
                ' returns OK; on any other result the text is left unchanged.
                txtCaseBillingCategoryCode.Text = gloLookupResult
            End If

        End If

    End Sub


    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        SaveFields()

    End Sub

    Private Sub txtQCode_EditValueChanged(sender As Object, e As EventArgs) Handles txtQCode.EditValueChanged
        'Enable the save button
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub ckAutoBill_CheckedChanged(sender As Object, e As EventArgs) Handles ckAutoBill.CheckedChanged
        'Enable the save button
        cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub lupArStatusCode_EditValueChanged(sender As Object, e As EventArgs) Handles lupArStatusCode.EditValueChanged
        'Enable the save button
        cmdSave.Enabled = blnCanSave
    End Sub


    Private Sub WireChangedEvents()
        ' The walk starts at the form itself so that every nested container is reached.
        WireChangedEventsForContainer(Me)
    End Sub
    Private Sub WireChangedEventsForContainer(container As Control)
        ' Only the first matching branch runs for each control, so each walk attaches at most one
        ' handler per control. Calling this more than once attaches duplicates, because AddHandler
        ' does not check for an existing subscription.
        For Each ctrl As Control In container.Controls
            'Wire for text boxes
            If TypeOf ctrl Is TextEdit OrElse TypeOf ctrl Is ButtonEdit Then
                ' The cast to TextEdit also covers ButtonEdit, which derives from TextEdit in
                ' DevExpress.
                AddHandler CType(ctrl, TextEdit).EditValueChanged, AddressOf AnyField_Changed
            ElseIf TypeOf ctrl Is ComboBoxEdit Then
                AddHandler DirectCast(ctrl, ComboBoxEdit).EditValueChanged, AddressOf AnyField_Changed
            ElseIf TypeOf ctrl Is CheckEdit Then
                ' CheckEdit reports changes through CheckedChanged rather than EditValueChanged.
                AddHandler DirectCast(ctrl, CheckEdit).CheckedChanged, AddressOf AnyField_Changed
            ElseIf TypeOf ctrl Is phxLookupEdit Then
                AddHandler DirectCast(ctrl, phxLookupEdit).EditValueChanged, AddressOf AnyField_Changed
            ElseIf TypeOf ctrl Is DateEdit Then
                AddHandler DirectCast(ctrl, DateEdit).EditValueChanged, AddressOf AnyField_Changed
            ElseIf TypeOf ctrl Is SpinEdit Then
                AddHandler CType(ctrl, SpinEdit).EditValueChanged, AddressOf AnyField_Changed
            ElseIf TypeOf ctrl Is LookUpEdit Then
                AddHandler DirectCast(ctrl, LookUpEdit).EditValueChanged, AddressOf AnyField_Changed
            End If


            ' Recursion descends into panels, groups and other child containers, so editors nested
            ' at any depth are wired.
            If ctrl.Controls.Count > 0 Then
                WireChangedEventsForContainer(ctrl)
            End If
        Next
    End Sub

    Private Sub AnyField_Changed(sender As Object, e As EventArgs)
        ' blnLoading suppresses the update while fields are being populated, so filling the form
        ' does not by itself mark it as changed.
        If blnLoading = False Then
            cmdSave.Enabled = blnCanSave
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click


        ' The Save button's Enabled state serves as the dirty flag, set by the change handlers
        ' above.
        If cmdSave.Enabled = True Then 'unsaved changes exist
            ' DefaultButton3 makes Cancel the default, so pressing Enter keeps the form open.
            ' Choosing No skips both cases and closes without saving.
            Select Case MsgBox("You have unsaved changes. Would you like to save them before you leave?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, "Save Changes Before Exiting?")
                Case MsgBoxResult.Yes ' User chose Yes.
                    SaveFields()
                    ' If Save is still enabled after SaveFields, the form stays open instead of
                    ' closing.
                    If cmdSave.Enabled = True Then
                        Exit Sub
                    End If
                Case MsgBoxResult.Cancel ' User chose cancel
                    Exit Sub
            End Select
        End If

        Me.Close()

    End Sub

    Private Sub frmCase_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
    End Sub
End Class
