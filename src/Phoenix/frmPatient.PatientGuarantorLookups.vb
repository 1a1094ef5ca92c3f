' Fills the form's patient, guarantor, category and AR-status lookup editors from the local SQL
' connection, and opens the patient, guarantor, provider or picklist form when a user asks to add
' or edit from one of those lookups. Each Load routine replaces a form-level DataTable, reads it
' through cnLocal and binds it to one or more lookups, so the four patient lookups share one table
' and the four guarantor lookups share another. The quick add/edit handlers open a non-modal child
' of frmMain2 and return at once, passing either the lookup's current value or the lookup control
' itself. Two helpers map underscore-separated control names to field names and blank out input
' controls.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

#Region "QUICK ADD - Provider"

    ''' <summary>
    ''' Opens the provider form for the default-provider lookup; unlike the patient and guarantor
    ''' quick-add handlers, it passes Nothing rather than the lookup control as the third argument.
    ''' </summary>
    Private Sub lupCaseDefaultProvider_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCaseDefaultProvider.QuickAdd
        Dim frm As frmProvider
        frm = New frmProvider(-11, Me, Nothing, -2)

        ' MdiParent is set before Show so the form opens inside frmMain2; Show is non-modal, so
        ' the handler returns while the new form stays open, and every handler below follows the
        ' same pattern.
        frm.MdiParent = frmMain2
        frm.Show()

    End Sub


#End Region


#Region "Load look Ups and Populate Controls"

    Public Sub LoadPatientLookups() 'WHEN MANIPULATED, PLEASE VERIFY THAT CHL_GUAR_SEARCH IS NOT DEPENDENT ON ANY VARIABLES
        tblPatLookup = New DataTable
        ' Gender is turned into text in SQL: SEX 1 gives 'Male', 0 gives 'Female', and any other
        ' value, NULL included, gives 'Unknown'. FULL_NAME is built as "LName, Fname Middle", so
        ' LNAME Smith, FNAME Ann, MIDDLE B reads "Smith, Ann B". Rows are sorted by QCODE.
        Using cmd As New SqlCommand("SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[NICKNAME],[DOB],[ADDRESS],[ADDRESS2],[CITY],[STATE],[ZIP], CASE SEX WHEN 1 then 'Male' When 0 then 'Female' ELSE 'Unknown' end as Gender, [LName] + ', ' + [Fname] + ' ' + [Middle] as FULL_NAME, UID FROM [PATIENT] ORDER BY QCODE", cnLocal)
            Try
                ' cnLocal must already be open; ExecuteReader on a closed connection throws, and
                ' the Catch below handles it like any other failure.
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblPatLookup.Load(rdr)
                End Using
            Catch ex As Exception
                ' After a failure the error text is shown and the method carries on, binding the
                ' new table, which holds no rows or only those read before the error, so the
                ' lookups no longer show the earlier data.
                MsgBox(ex.Message)
            End Try
        End Using

        ' All four patient lookups are bound to the same DataTable instance and are rebound
        ' together on each call; they store the patient UID while showing QCODE. SearchColumns
        ' includes the computed FULL_NAME, so that entry must match the alias in the query above.
        With lupRPPatient
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .SearchColumns = {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS", "ADDRESS2", "CITY", "STATE", "ZIP", "FULL_NAME"}
        End With

        With lupCasePrimarySubscriberPatient
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .SearchColumns = {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS", "ADDRESS2", "CITY", "STATE", "ZIP", "FULL_NAME"}
        End With

        With lupCaseSecondarySubscriberPatient
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .SearchColumns = {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS", "ADDRESS2", "CITY", "STATE", "ZIP", "FULL_NAME"}
        End With

        With lupCaseTertiarySubscriberPatient
            .Properties.DataSource = tblPatLookup
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .SearchColumns = {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS", "ADDRESS2", "CITY", "STATE", "ZIP", "FULL_NAME"}
        End With

    End Sub

    Public Sub LoadPatientCategories() 'WHEN MANIPULATED, PLEASE VERIFY THAT CHL_GUAR_SEARCH IS NOT DEPENDENT ON ANY VARIABLES
        tblPatCat1 = New DataTable
        ' The picklist is found through its header: the subquery maps the header QCODE 'CATEGORY1'
        ' to its UID. If no header has that code, the subquery yields NULL and no items match; if
        ' more than one does, SQL Server raises an error that the Catch shows.
        Using cmd As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE = 'CATEGORY1') ORDER BY PICKLIST_ITEMS.QCODE", cnLocal)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblPatCat1.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' Display and value are both QCODE, so the value stored from this lookup is the item code
        ' itself, not a UID.
        With lupPatCat1
            .Properties.DataSource = tblPatCat1
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "QCODE"
        End With

        tblPatCat2 = New DataTable
        ' Unlike the first category list, this one is picked by a fixed picklist UID rather than
        ' through PICKLIST_HEADERS, so it doesn't depend on any header code.
        Using cmd As New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 7 ORDER BY QCODE", cnLocal)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblPatCat2.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        With lupPatCat2
            .Properties.DataSource = tblPatCat2
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "QCODE"
        End With

    End Sub

#End Region

#Region "Quick Add/Edit - Referring Patient"
    ''' <summary>
    ''' Opens another instance of this same form for the patient selected in the referring-patient
    ''' lookup, passing whatever EditValue currently holds.
    ''' </summary>
    Private Sub lupCaseReferringPatient_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseReferringPatient.QuickEdit
        Dim frm As frmPatient
        frm = New frmPatient(lupCaseReferringPatient.EditValue, Me, Nothing, Nothing)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    ''' <summary>
    ''' The add variant passes -1 where the edit variant passes the selected value, and hands over
    ''' the lookup control itself as the third argument where the edit variant passes Nothing; every
    ''' patient lookup below repeats this pairing.
    ''' </summary>
    Private Sub lupCaseReferringPatient_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCaseReferringPatient.QuickAdd
        Dim frm As frmPatient
        frm = New frmPatient(-1, Me, lupCaseReferringPatient, Nothing)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

#End Region

#Region "Quick Add/Edit - Referring Patient Patient"
    ''' <summary>
    ''' Same pair of handlers as for the referring patient, applied to the responsible-party patient
    ''' lookup.
    ''' </summary>
    Private Sub lupRPPatient_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupRPPatient.QuickEdit
        Dim frm As frmPatient
        frm = New frmPatient(lupRPPatient.EditValue, Me, Nothing, Nothing)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupRPPatient_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupRPPatient.QuickAdd
        Dim frm As frmPatient
        frm = New frmPatient(-1, Me, lupRPPatient, Nothing)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

#End Region

#Region "Quick Add/Edit - Case Primary Subscriber (Patient)"
    ''' <summary>
    ''' Each subscriber level (primary, secondary, tertiary) has its own pair of handlers, and they
    ''' differ only in which lookup they read and pass on.
    ''' </summary>
    Private Sub lupCasePriSubscriberPatient_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCasePrimarySubscriberPatient.QuickEdit
        Dim frm As frmPatient
        frm = New frmPatient(lupCasePrimarySubscriberPatient.EditValue, Me, Nothing, Nothing)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupCasePriSubscriberPatient_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCasePrimarySubscriberPatient.QuickAdd
        Dim frm As frmPatient
        frm = New frmPatient(-1, Me, lupCasePrimarySubscriberPatient, Nothing)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub


#End Region

#Region "Quick Add/Edit - Case Secondary Subscriber (Patient)"
    Private Sub lupCaseSecSubscriberPatient_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseSecondarySubscriberPatient.QuickEdit
        Dim frm As frmPatient
        frm = New frmPatient(lupCaseSecondarySubscriberPatient.EditValue, Me, Nothing, Nothing)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupCaseSecSubscriberPatient_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCaseSecondarySubscriberPatient.QuickAdd
        Dim frm As frmPatient
        frm = New frmPatient(-1, Me, lupCaseSecondarySubscriberPatient, Nothing)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub


#End Region

#Region "Quick Add/Edit - Case Tertiary Subscriber (Patient)"
    Private Sub lupCaseTerSubscriberPatient_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseTertiarySubscriberPatient.QuickEdit
        Dim frm As frmPatient
        frm = New frmPatient(lupCaseTertiarySubscriberPatient.EditValue, Me, Nothing, Nothing)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupCaseTerSubscriberPatient_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCaseTertiarySubscriberPatient.QuickAdd
        Dim frm As frmPatient
        frm = New frmPatient(-1, Me, lupCaseTertiarySubscriberPatient, Nothing)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub


#End Region

#Region "Load AR Status Lookups"

    Public Sub LoadARStatusCodeLookups()
        ' This table is given the name AR_STATUS; the other lookup tables in this file are created
        ' without a name.
        tblARStatusLookup = New DataTable("AR_STATUS")
        ' Uses the same header-based picklist lookup as CATEGORY1, keyed on 'ARSTATUS', with the
        ' same outcomes for a missing or duplicated header.
        Using cmd = New SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = (SELECT UID FROM PICKLIST_HEADERS WHERE QCODE = 'ARSTATUS') ORDER BY PICKLIST_ITEMS.QCODE", cnLocal)
            Try
                Using rdr = cmd.ExecuteReader
                    tblARStatusLookup.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' Like the category lookups, display and value are both QCODE, so the stored AR status is
        ' the item code.
        lupArStatusCode.Properties.DataSource = tblARStatusLookup
        lupArStatusCode.Properties.DisplayMember = "QCODE"
        lupArStatusCode.Properties.ValueMember = "QCODE"

    End Sub

#Region "Quick Add/Edit - AR Status"
    Private Sub lupArStatusCode_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupArStatusCode.QuickEdit
        ' Edit and add open the same picklist form with identical arguments, so neither uses the
        ' current selection; the picklist code is passed with its single quotes already part of
        ' the string.
        Dim frm = New frmPicklists("'ARSTATUS'", Me, -1)
        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupArStatusCode_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupArStatusCode.QuickAdd
        Dim frm = New frmPicklists("'ARSTATUS'", Me, -1)
        frm.MdiParent = frmMain2
        frm.Show()
    End Sub
#End Region

#End Region


#Region "Load Guarantor Lookups"

    Public Sub LoadGuarantorLookups() 'WHEN MANIPULATED, PLEASE VERIFY THAT CHL_GUAR_SEARCH IS NOT DEPENDENT ON ANY VARIABLES
        tblGuarantorLookup = New DataTable
        ' Mirrors the patient query but reads GUARANTOR, whose columns are ADDRESS1 and GENDER
        ' rather than ADDRESS and SEX. With no ORDER BY, row order is left to the server.
        Using cmd As New SqlCommand("SELECT [QCODE],[LNAME],[FNAME],[MIDDLE],[NICKNAME],[DOB],[ADDRESS1],[ADDRESS2],[CITY],[STATE],[ZIP], CASE GENDER WHEN 1 then 'Male' When 0 then 'Female' ELSE 'Unknown' end as Gender, [LName] + ', ' + [Fname] + ' ' + [Middle] as FULL_NAME, UID  FROM [GUARANTOR]", cnLocal)
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    tblGuarantorLookup.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' The responsible-party guarantor lookup shows QCODE, while the three subscriber guarantor
        ' lookups below show FULL_NAME; all four store UID, share one table, and leave FULL_NAME
        ' out of SearchColumns.
        With lupRPGuarantor
            .Properties.DataSource = tblGuarantorLookup
            .Properties.DisplayMember = "QCODE"
            .Properties.ValueMember = "UID"
            .SearchColumns = {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS1", "ADDRESS2", "CITY", "STATE", "ZIP"}
        End With

        With lupCasePrimarySubscriberGuarantor
            .Properties.DataSource = tblGuarantorLookup
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"
            .SearchColumns = {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS1", "ADDRESS2", "CITY", "STATE", "ZIP"}
        End With

        With lupCaseSecondarySubscriberGuarantor
            .Properties.DataSource = tblGuarantorLookup
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"
            .SearchColumns = {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS1", "ADDRESS2", "CITY", "STATE", "ZIP"}
        End With

        With lupCaseTertiarySubscriberGuarantor
            .Properties.DataSource = tblGuarantorLookup
            .Properties.DisplayMember = "FULL_NAME"
            .Properties.ValueMember = "UID"
            .SearchColumns = {"QCODE", "LNAME", "FNAME", "MIDDLE", "NICKNAME", "DOB", "ADDRESS1", "ADDRESS2", "CITY", "STATE", "ZIP"}
        End With

    End Sub

#End Region

#Region "Quick Add/Edit - Guarantor"
    Private Sub lupRPGuarantor_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupRPGuarantor.QuickEdit
        Dim frm As frmGuarantor
        ' Both responsible-party guarantor handlers pass empty strings for the last three
        ' arguments.
        frm = New frmGuarantor(lupRPGuarantor.EditValue, Me, Nothing, "", "", "")

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupRPGuarantor_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupRPGuarantor.QuickAdd
        Dim frm As frmGuarantor
        frm = New frmGuarantor(-1, Me, lupRPGuarantor, "", "", "")

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupCasePriSubscriberGuarantor_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCasePrimarySubscriberGuarantor.QuickEdit
        Dim frm As frmGuarantor
        ' For the primary subscriber, both edit and add pass this patient's last name, first
        ' address line and ZIP to the guarantor form.
        frm = New frmGuarantor(lupCasePrimarySubscriberGuarantor.EditValue, Me, Nothing, txtLastName.EditValue, txtAddress1.EditValue, txtZip.EditValue)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupCasePriSubscriberGuarantor_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCasePrimarySubscriberGuarantor.QuickAdd
        Dim frm As frmGuarantor
        frm = New frmGuarantor(-1, Me, lupCasePrimarySubscriberGuarantor, txtLastName.EditValue, txtAddress1.EditValue, txtZip.EditValue)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupCaseSecSubscriberGuarantor_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseSecondarySubscriberGuarantor.QuickEdit
        Dim frm As frmGuarantor
        ' For secondary and tertiary subscribers, only the add handler passes the patient's name,
        ' address and ZIP; the edit handler passes empty strings.
        frm = New frmGuarantor(lupCaseSecondarySubscriberGuarantor.EditValue, Me, Nothing, "", "", "")

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupCaseSecSubscriberGuarantor_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCaseSecondarySubscriberGuarantor.QuickAdd
        Dim frm As frmGuarantor
        frm = New frmGuarantor(-1, Me, lupCaseSecondarySubscriberGuarantor, txtLastName.EditValue, txtAddress1.EditValue, txtZip.EditValue)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupCaseTerSubscriberGuarantor_QuickEdit(sender As Object, e As ButtonPressedEventArgs) Handles lupCaseTertiarySubscriberGuarantor.QuickEdit
        Dim frm As frmGuarantor
        frm = New frmGuarantor(lupCaseTertiarySubscriberGuarantor.EditValue, Me, Nothing, "", "", "")

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

    Private Sub lupCaseTerSubscriberGuarantor_QuickAdd(sender As Object, e As DevExpress.XtraEditors.Controls.AddNewValueEventArgs) Handles lupCaseTertiarySubscriberGuarantor.QuickAdd
        Dim frm As frmGuarantor
        frm = New frmGuarantor(-1, Me, lupCaseTertiarySubscriberGuarantor, txtLastName.EditValue, txtAddress1.EditValue, txtZip.EditValue)

        frm.MdiParent = frmMain2
        frm.Show()
    End Sub

#End Region

#Region "Other Functions"

    ''' <summary>
    ''' Returns the part of a control name after its table segment, with the table compared
    ''' case-insensitively. "txt_PATIENT_FIRST_NAME" with "Patient" splits into txt, PATIENT, FIRST
    ''' and NAME, upper bound 3, so the result is "FIRST_NAME". Fewer than three parts, a table
    ''' mismatch or more than six parts each return "".
    ''' </summary>
    Private Function GetFieldNameFromControlName(ByVal sControlName As String, ByVal sTableName As String) As String
        'Assumes that the control name is in the form NAME_TableName_FIELD
        Dim arrSplitName As String() = sControlName.Split("_")
        Dim sFieldName As String = ""

        ' An upper bound above 1 means at least three parts: a prefix, the table and one field
        ' part.
        If arrSplitName.GetUpperBound(0) > 1 Then
            If arrSplitName(1).ToUpper() = sTableName.ToUpper() Then
                ' Each case joins the field parts back with "_" so underscores inside the field
                ' name are kept; field names of up to four parts are handled.
                Select Case arrSplitName.GetUpperBound(0)
                    Case 5
                        sFieldName = arrSplitName(2) + "_" + arrSplitName(3) + "_" + arrSplitName(4) + "_" + arrSplitName(5)
                    Case 4
                        sFieldName = arrSplitName(2) + "_" + arrSplitName(3) + "_" + arrSplitName(4)
                    Case 3
                        sFieldName = arrSplitName(2) + "_" + arrSplitName(3)
                    Case 2
                        sFieldName = arrSplitName(2)
                End Select

            End If
        End If
        Return sFieldName
    End Function

    ''' <summary>
    ''' Blanks input controls under ctrlParent: text boxes and editors get empty text, check boxes
    ''' are unchecked, and date pickers are reset. Only controls whose name contains "_" are
    ''' touched, and the recursion also passes only through such controls, so a container without
    ''' "_" in its name is skipped along with everything inside it.
    ''' </summary>
    Private Sub ClearFieldsRecursively(ByRef ctrlParent As Control)
        For Each ctrl As Control In ctrlParent.Controls

            If ctrl.Name.Contains("_") Then
                If TypeOf ctrl Is TextBox Or TypeOf ctrl Is TextEdit Then
                    ctrl.Text = ""
                ElseIf TypeOf ctrl Is CheckBox Then
                    Dim chk As CheckBox = CType(ctrl, CheckBox)
                    chk.Checked = False
                ElseIf TypeOf ctrl Is CheckEdit Then
                    Dim chkEdit As CheckEdit = CType(ctrl, CheckEdit)
                    chkEdit.Checked = False
                ElseIf TypeOf ctrl Is DateTimePicker Then
                    Dim dtp As DateTimePicker = CType(ctrl, DateTimePicker)
                    ' A DateTimePicker can't hold an empty value, so its MinDate serves as the
                    ' cleared state.
                    dtp.Value = dtp.MinDate
                ElseIf TypeOf ctrl Is DateEdit Then
                    ctrl.Text = ""
                Else
                End If

                'Check child controls
                If ctrl.HasChildren Then
                    ' A container such as a panel matches no branch above; its children are
                    ' cleared through this recursive call.
                    ClearFieldsRecursively(ctrl)
                End If
            End If
        Next

    End Sub

#End Region

End Class
