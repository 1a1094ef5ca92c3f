' A dialog lists the saved layouts for one form from the FORM_LAYOUTS table and lets the user
' save, load, rename, reassign, delete, import and export them as XML. The caller must call
' InitializeValues before showing the dialog, because the Load handler reads those fields to fill
' the user checklist and the layout grid and to pick which buttons appear. Selecting a grid row
' copies its name and users into the edit controls, and edits in those controls are written back
' to the selected row and mark it as edited. Saving walks the grid rows to insert or update
' records. The result goes back through the calling form's Tag and the DialogResult. Assigned
' users are stored as a pipe-wrapped list such as "|A|B|", and the value "DEFAULT" marks a row
' that cannot be edited.
Imports System.Data.SqlClient
Public Class frmLayouts
    ''' <summary>
    ''' Mode string set by InitializeValues. "Save" shows the Save button, adds a placeholder row
    ''' and hides rows whose users do not start with a pipe; "Load" shows Load Layout; any other
    ''' value behaves like Save without the placeholder row or the filter.
    ''' </summary>
    Private sWhyAmIHere As String = ""
    ''' <summary>
    ''' The calling form, whose Tag receives the chosen or saved layout UID before this dialog
    ''' closes with OK.
    ''' </summary>
    Dim frmCallingForm As System.Windows.Forms.Form
    Private sCallingFormFreindlyName As String
    ''' <summary>
    ''' -1 means no existing layout. A value above -1 preselects that row in the grid and pre-checks
    ''' its assigned users.
    ''' </summary>
    Private iLayoutUID As Integer = -1
    Public iSelectedUID As Integer = -1
    ''' <summary>
    ''' Layout XML supplied by the caller. It is written for the selected new or existing row on
    ''' save, and it is exported when the selected row has no UID yet.
    ''' </summary>
    Private sXML As String = ""
    ''' <summary>
    ''' Set only when the update of a selected existing row throws. cmdSave_Click reads it to close
    ''' with Cancel instead of OK.
    ''' </summary>
    Private blnSaveFailed As Boolean = False

    ''' <summary>
    ''' Must run before the form loads, because frmLayouts_Load, LoadUserCombobox and LoadLayouts
    ''' all read the fields set here.
    ''' </summary>
    Public Sub InitializeValues(ByVal sWhy As String, ByRef fCF As System.Windows.Forms.Form, Optional ByVal iUID As Integer = -1, Optional ByVal sLayoutXML As String = "")
        sWhyAmIHere = sWhy
        frmCallingForm = fCF
        iLayoutUID = iUID
        sXML = sLayoutXML
        Dim sFreindlyName As String = fCF.Name
        ' The form key is set to the fixed value "Patient". It is used as the LAYOUT_FORM filter,
        ' as the inserted LAYOUT_FORM and in the default name of a new layout.
        sCallingFormFreindlyName = "Patient"
    End Sub
    ''' <summary>
    ''' The user list loads first because it needs iLayoutUID to pre-check users. LoadLayouts then
    ''' fills the grid before the mode code adds or selects rows.
    ''' </summary>
    Private Sub frmLayouts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadUserCombobox()
        LoadLayouts()

        Select Case sWhyAmIHere
            Case "Save"
                cmdSave.Visible = True
                cmdLoadLayout.Visible = False
                ' Save mode with no existing layout adds a placeholder row with an empty UID and
                ' selects it, and SaveLayoutChanges treats that row as a new layout. For example,
                ' a user label of "ABC" gives the name "ABC's new Patient Layout".
                If iLayoutUID = -1 Then
                    Dim row As New DataGridViewRow
                    row.CreateCells(flxLayouts)
                    row.Cells(colName.Index).Value = frmMain2.lblUserName.Text & "'s new " & sCallingFormFreindlyName & " Layout"
                    txtLayoutName.Text = frmMain2.lblUserName.Text & "'s new " & sCallingFormFreindlyName & " Layout"
                    row.Cells(colCreatedOn.Index).Value = Now
                    ' The current user is stored pipe-wrapped, so it shows in cboUsers once the
                    ' row is selected.
                    row.Cells(colUsersAssigned.Index).Value = "|" & frmMain2.lblCurrentUser.Text & "|"
                    row.Cells(colCreatedBy.Index).Value = frmMain2.lblCurrentUser.Text
                    row.Cells(colEditedOn.Index).Value = Now
                    row.Cells(colEditedBy.Index).Value = frmMain2.lblCurrentUser.Text
                    flxLayouts.Rows.AddRange(New DataGridViewRow() {row})
                    ' Selecting the row raises flxLayouts_SelectionChanged, which loads the row's
                    ' name and users into the edit controls.
                    flxLayouts.Rows(flxLayouts.RowCount - 1).Selected = True
                End If

            Case "Load"
                cmdSave.Visible = False
                cmdLoadLayout.Visible = True
                If flxLayouts.RowCount > 0 Then
                    flxLayouts.Rows(0).Selected = True
                End If

            Case Else
                cmdSave.Visible = True
                cmdLoadLayout.Visible = False
                If flxLayouts.RowCount > 0 Then
                    flxLayouts.Rows(0).Selected = True
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Clears and refills the grid with this form's layouts, sorted by name. blnLoading is held
    ''' true during the fill so selection events are ignored, then reset before the row for
    ''' iLayoutUID is selected so that selection does update the controls.
    ''' </summary>
    Private Sub LoadLayouts()
        blnLoading = True
        flxLayouts.Rows.Clear()
        Dim sSQL As String
        If sWhyAmIHere = "Save" Then
            ' In Save mode only rows whose USERS_ASSIGNED starts with "|" are listed, which leaves
            ' out "DEFAULT" rows.
            sSQL = "SELECT * FROM [FORM_LAYOUTS] WHERE LAYOUT_FORM=@FORM AND USERS_ASSIGNED LIKE '|%' ORDER BY LAYOUT_NAME"
        Else
            sSQL = "SELECT * FROM [FORM_LAYOUTS] WHERE LAYOUT_FORM=@FORM ORDER BY LAYOUT_NAME"
        End If
        Using cmd As New SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@FORM", sCallingFormFreindlyName)
            Dim row As DataGridViewRow
            Try
                Using rLayouts As SqlDataReader = cmd.ExecuteReader
                    Do While rLayouts.Read
                        row = New DataGridViewRow
                        row.CreateCells(flxLayouts)
                        row.Cells(colUID.Index).Value = rLayouts.Item("UID")
                        row.Cells(colName.Index).Value = rLayouts.Item("LAYOUT_NAME")
                        row.Cells(colUsersAssigned.Index).Value = rLayouts.Item("USERS_ASSIGNED")

                        row.Cells(colCreatedBy.Index).Value = rLayouts.Item("CREATED_BY")
                        row.Cells(colEditedBy.Index).Value = rLayouts.Item("EDITED_BY")
                        row.Cells(colCreatedOn.Index).Value = rLayouts.Item("CREATED_ON")
                        row.Cells(colEditedOn.Index).Value = rLayouts.Item("EDITED_ON")

                        flxLayouts.Rows.AddRange(New DataGridViewRow() {row})
                    Loop
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
                ' blnLoading is reset on error as well, because otherwise every later selection
                ' and text change would be ignored.
                blnLoading = False
                Exit Sub
            End Try
        End Using
        blnLoading = False
        If iLayoutUID > -1 Then
            If flxLayouts.RowCount > 0 Then
                Dim row As DataGridViewRow
                For Each row In flxLayouts.Rows
                    ' The cell holds an Object, so this compares it late-bound against the integer
                    ' UID. Only the first match is selected.
                    If row.Cells(colUID.Index).Value = iLayoutUID Then
                        row.Selected = True
                        Exit For
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the checked list with active, unexpired user codes and pre-checks those listed in the
    ''' existing layout's USERS_ASSIGNED. Matching on "|code|" stops partial hits: "|AB|" does not
    ''' match code "A".
    ''' </summary>
    Private Sub LoadUserCombobox()
        Dim sAssignedUsers As String = ""
        If iLayoutUID > -1 Then
            Using cmd As New SqlCommand("SELECT USERS_ASSIGNED FROM FORM_LAYOUTS WHERE UID = @UID", cnLocal)
                cmd.Parameters.AddWithValue("@UID", iLayoutUID)
                Try
                    Using rAssignments As SqlDataReader = cmd.ExecuteReader
                        Do While rAssignments.Read
                            ' If several rows come back, the value read last is the one kept.
                            sAssignedUsers = rAssignments.Item(0).ToString

                        Loop
                    End Using

                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' If this read fails, the method returns before the user list is filled at
                    ' all.
                    Exit Sub
                End Try

            End Using
        End If


        ' A user counts as active when INACTIVE is null or not 1, and unexpired when USER_EXPIRES
        ' is null or later than today, so a user who expires today is left out.
        Using cmd As New SqlCommand("SELECT QCODE FROM PHX_SHARED.DBO.USERS WHERE (INACTIVE IS NULL OR INACTIVE <> 1) and (USER_EXPIRES IS NULL OR USER_EXPIRES>@TODAY) ORDER BY QCODE", cnLocal)
            cmd.Parameters.AddWithValue("@TODAY", Date.Today)
            Try
                Using rUsers As SqlDataReader = cmd.ExecuteReader
                    Do While rUsers.Read
                        If sAssignedUsers.Contains("|" & rUsers.Item(0).ToString & "|") Then
                            cboUsers.Properties.Items.Add(rUsers.Item(0).ToString, True)
                        Else
                            cboUsers.Properties.Items.Add(rUsers.Item(0).ToString, False)
                        End If
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
    End Sub
    Private Sub cboUsers_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles cboUsers.ItemCheck
        cmdSave.Enabled = True
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the selected row's UID through the calling form's Tag. With no row selected the
    ''' dialog stays open.
    ''' </summary>
    Private Sub cmdLoadLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadLayout.Click
        If flxLayouts.SelectedRows.Count > 0 Then
            frmCallingForm.Tag = flxLayouts.SelectedRows(0).Cells(colUID.Index).Value
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Only rows that already have a UID, either saved rows or imported rows marked -2, ask for
        ' confirmation. Any answer other than Yes cancels the save, and the placeholder row saves
        ' without a prompt.
        If flxLayouts.SelectedRows.Count > 0 AndAlso Convert.ToString(flxLayouts.SelectedRows(0).Cells(colUID.Index).Value) <> "" Then
            If MsgBox("Are you sure you want to overwrite the layout '" & Convert.ToString(flxLayouts.SelectedRows(0).Cells(colName.Index).Value) & "'?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton3, "Confirm Layout Overwrite") <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        SaveLayoutChanges()
        ' A failed update closes the dialog with Cancel. Failures in the other save branches only
        ' show a message and still reach the OK path.
        If blnSaveFailed Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If

        ' Tag receives the UID given to InitializeValues, so a newly inserted layout reports -1
        ' because the inserted identity is not passed back here.
        frmCallingForm.Tag = iLayoutUID
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the selected row into txtLayoutName and cboUsers. blnLoading is set meanwhile so
    ''' their TextChanged handlers do not write back or mark the row edited.
    ''' </summary>
    Private Sub flxLayouts_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxLayouts.SelectionChanged
        If blnLoading Then
            Exit Sub
        End If
        With flxLayouts
            If .RowCount > 0 Then
                If .SelectedRows.Count > 0 Then
                    blnLoading = True
                    txtLayoutName.Text = .SelectedRows(0).Cells(colName.Index).Value
                    Dim sSelectedUsers As String = Convert.ToString(.SelectedRows(0).Cells(colUsersAssigned.Index).Value)
                    ' "DEFAULT" rows lock both edit controls, which matches SaveLayoutChanges
                    ' skipping them.
                    If sSelectedUsers = "DEFAULT" Then
                        cboUsers.Enabled = False
                        txtLayoutName.Enabled = False
                    Else
                        cboUsers.Enabled = True
                        txtLayoutName.Enabled = True
                    End If
                    ' The outer pipes are stripped before joining, e.g. "|A|B|" becomes "A|B" and
                    ' then "A, B", the text form cboUsers uses. cboUsers_TextChanged reverses
                    ' this.
                    If sSelectedUsers.StartsWith("|") Then
                        sSelectedUsers = sSelectedUsers.Substring(1)
                    End If
                    If sSelectedUsers.EndsWith("|") Then
                        sSelectedUsers = sSelectedUsers.Substring(0, sSelectedUsers.Length - 1)
                    End If

                    sSelectedUsers = sSelectedUsers.Replace("|", ", ")
                    sSelectedUsers = sSelectedUsers.Trim
                    cboUsers.Text = sSelectedUsers
                    blnLoading = False
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Writes the new name into the selected row and sets Edited to "Yes", which lets
    ''' SaveLayoutChanges update rows that are not selected.
    ''' </summary>
    Private Sub txtLayoutName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLayoutName.TextChanged
        With flxLayouts
            If .RowCount > 0 Then
                If .SelectedRows.Count > 0 And blnLoading = False Then
                    .SelectedRows(0).Cells(colName.Index).Value = txtLayoutName.Text
                    .SelectedRows(0).Cells(colEdited.Index).Value = "Yes"
                    cmdSave.Enabled = True
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Shared guard, true while the grid is being filled or while the selection handler pushes
    ''' values into the edit controls.
    ''' </summary>
    Dim blnLoading As Boolean = False
    Private Sub cboUsers_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUsers.TextChanged
        With flxLayouts
            If .RowCount > 0 And blnLoading = False Then
                If .SelectedRows.Count > 0 Then
                    ' Rebuilds the pipe form from the control text: "A, B" becomes "|A|B|", and
                    ' empty text becomes "||".
                    Dim sAssignedUsers As String = "|" & cboUsers.Text.Replace(", ", "|") & "|"
                    .SelectedRows(0).Cells(colUsersAssigned.Index).Value = sAssignedUsers
                    .SelectedRows(0).Cells(colEdited.Index).Value = "Yes"
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Goes through every grid row except "DEFAULT" ones, and each row takes only the first branch
    ''' it matches. Imported rows (UID -2) are inserted with their own XML. The selected existing
    ''' row is updated with sXML. Other edited existing rows get only their name and users updated.
    ''' A selected row with no UID is inserted with sXML.
    ''' </summary>
    Public Sub SaveLayoutChanges()
        Dim sSQL As String
        blnSaveFailed = False
        For Each row As DataGridViewRow In flxLayouts.Rows
            If row.Cells(colUsersAssigned.Index).Value <> "DEFAULT" Then
                ' -2 is the marker cmdImport_Click puts on imported rows. Such a row is inserted
                ' whether or not it is selected.
                If Convert.ToString(row.Cells(colUID.Index).Value) = "-2" Then
                    sSQL = "INSERT INTO [FORM_LAYOUTS] ([LAYOUT_NAME],[LAYOUT_FORM],[USERS_ASSIGNED],[CREATED_BY],[EDITED_BY],[CREATED_ON],[EDITED_ON], [XML]) "
                    sSQL &= " VALUES (@LAYOUT_NAME,@LAYOUT_FORM,@USERS_ASSIGNED,@CREATED_BY,@EDITED_BY,@CREATED_ON,@EDITED_ON, @XML); SELECT @@IDENTITY "

                    Using cmd As New SqlCommand(sSQL, cnLocal)
                        cmd.Parameters.AddWithValue("@LAYOUT_NAME", Convert.ToString(row.Cells(colName.Index).Value))
                        cmd.Parameters.AddWithValue("@LAYOUT_FORM", sCallingFormFreindlyName)
                        cmd.Parameters.AddWithValue("@USERS_ASSIGNED", Convert.ToString(row.Cells(colUsersAssigned.Index).Value))
                        cmd.Parameters.AddWithValue("@CREATED_BY", frmMain2.lblCurrentUser.Text)
                        cmd.Parameters.AddWithValue("@EDITED_BY", frmMain2.lblCurrentUser.Text)
                        cmd.Parameters.AddWithValue("@CREATED_ON", Now)
                        cmd.Parameters.AddWithValue("@EDITED_ON", Now)
                        cmd.Parameters.AddWithValue("@XML", Convert.ToString(row.Cells(colXML.Index).Value))

                        Try
                            ' The new identity from SELECT @@IDENTITY goes only into this local
                            ' variable.
                            Dim iCount As Integer = cmd.ExecuteScalar

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using

                ElseIf row.Selected = True And Convert.ToString(row.Cells(colUID.Index).Value) <> "" Then
                    ' OPTION 1: UPDATE EDITED LAYOUT
                    Using cmd As New SqlCommand("UPDATE [FORM_LAYOUTS] SET LAYOUT_NAME=@NAME, USERS_ASSIGNED = @USERS, EDITED_ON=@EditedOn, EDITED_BY=@EditedBy, XML=@XML WHERE UID = @UID", cnLocal)

                        ' The selected saved row takes the caller's current layout XML as well as
                        ' its name and users. This is the only branch that sets blnSaveFailed.
                        cmd.Parameters.AddWithValue("@NAME", row.Cells(colName.Index).Value)
                        cmd.Parameters.AddWithValue("@USERS", Convert.ToString(row.Cells(colUsersAssigned.Index).Value))
                        cmd.Parameters.AddWithValue("@EditedOn", Now)
                        cmd.Parameters.AddWithValue("@EditedBy", frmMain2.lblCurrentUser.Text)
                        cmd.Parameters.AddWithValue("@XML", sXML)
                        cmd.Parameters.AddWithValue("@UID", row.Cells(colUID.Index).Value)

                        Try
                            cmd.ExecuteNonQuery()

                        Catch ex As Exception
                            MsgBox(ex.Message)
                            blnSaveFailed = True
                        End Try

                    End Using
                ElseIf Convert.ToString(row.Cells(colEdited.Index).Value) <> "" And Convert.ToString(row.Cells(colUID.Index).Value) <> "" Then
                    ' OPTION 2: UPDATE EDITED LAYOUT

                    Using cmd As New SqlCommand("UPDATE [FORM_LAYOUTS] SET LAYOUT_NAME=@NAME, USERS_ASSIGNED = @USERS, EDITED_ON=@EditedOn, EDITED_BY=@EditedBy WHERE UID = @UID", cnLocal)
                        ' An edited row that is not selected keeps its stored XML; only its name,
                        ' users and edit stamp change.
                        cmd.Parameters.AddWithValue("@NAME", row.Cells(colName.Index).Value)
                        cmd.Parameters.AddWithValue("@USERS", Convert.ToString(row.Cells(colUsersAssigned.Index).Value))
                        cmd.Parameters.AddWithValue("@EditedOn", Now)
                        cmd.Parameters.AddWithValue("@EditedBy", frmMain2.lblCurrentUser.Text)
                        cmd.Parameters.AddWithValue("@UID", row.Cells(colUID.Index).Value)

                        Try
                            cmd.ExecuteNonQuery()

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                    End Using
                ElseIf row.Selected = True And Convert.ToString(row.Cells(colUID.Index).Value) = "" Then
                    ' OPTION 3 NEW LAYOUT
                    sSQL = "INSERT INTO [FORM_LAYOUTS] ([LAYOUT_NAME],[LAYOUT_FORM],[USERS_ASSIGNED],[CREATED_BY],[EDITED_BY],[CREATED_ON],[EDITED_ON], [XML]) "
                    sSQL &= " VALUES (@LAYOUT_NAME,@LAYOUT_FORM,@USERS_ASSIGNED,@CREATED_BY,@EDITED_BY,@CREATED_ON,@EDITED_ON, @XML); SELECT @@IDENTITY "

                    Using cmd As New SqlCommand(sSQL, cnLocal)
                        ' The placeholder row from Save mode is stored with the caller's XML, and
                        ' the current user is recorded as both creator and editor.
                        cmd.Parameters.AddWithValue("@LAYOUT_NAME", Convert.ToString(row.Cells(colName.Index).Value))
                        cmd.Parameters.AddWithValue("@LAYOUT_FORM", sCallingFormFreindlyName)
                        cmd.Parameters.AddWithValue("@USERS_ASSIGNED", Convert.ToString(row.Cells(colUsersAssigned.Index).Value))
                        cmd.Parameters.AddWithValue("@CREATED_BY", frmMain2.lblCurrentUser.Text)
                        cmd.Parameters.AddWithValue("@EDITED_BY", frmMain2.lblCurrentUser.Text)
                        cmd.Parameters.AddWithValue("@CREATED_ON", Now)
                        cmd.Parameters.AddWithValue("@EDITED_ON", Now)
                        cmd.Parameters.AddWithValue("@XML", sXML)

                        Try
                            Dim iCount As Integer = cmd.ExecuteScalar

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End Using

                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' After a confirmed delete, LoadLayouts clears and reloads the grid, which also drops any
    ''' unsaved edits, imported rows and placeholder row.
    ''' </summary>
    Private Sub cmdDeleteLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteLayout.Click
        If flxLayouts.SelectedRows.Count > 0 Then
            If MsgBox("Are you sure you would like to delete the " & flxLayouts.SelectedRows(0).Cells(colName.Index).Value & " layout? This cannot be undone!", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton3, "Confirm Delete Layout") = MsgBoxResult.Yes Then
                Using cmd As New SqlCommand("DELETE FROM FORM_LAYOUTS WHERE UID=@UID", cnLocal)
                    cmd.Parameters.AddWithValue("@UID", flxLayouts.SelectedRows(0).Cells(colUID.Index).Value)
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
                LoadLayouts()
            End If
        End If
    End Sub

    Private Sub cmdExportLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportLayout.Click
        Dim sLayoutXML As String = ""
        If flxLayouts.SelectedRows.Count > 0 Then
            ' A row with no UID has nothing stored yet, so the caller's XML is exported instead.
            If Convert.ToString(flxLayouts.SelectedRows(0).Cells(colUID.Index).Value) = "" Then
                sLayoutXML = sXML
            ElseIf IsNumeric(flxLayouts.SelectedRows(0).Cells(colUID.Index).Value) Then
                ' A numeric UID is used to read that layout's XML from the table.
                Using cmd As New SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID=@UID", cnLocal)
                    cmd.Parameters.AddWithValue("@UID", flxLayouts.SelectedRows(0).Cells(colUID.Index).Value)
                    Try
                        Using rLayout As SqlDataReader = cmd.ExecuteReader
                            Do While rLayout.Read
                                sLayoutXML = rLayout.Item(0)
                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End Using
            End If
            ' Nothing is written when no XML was found, or when the save dialog is cancelled or
            ' returns no file name.
            If sLayoutXML <> "" Then
                With dlgSave
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        If .FileName <> "" Then
                            IO.File.WriteAllText(.FileName, sLayoutXML)
                        End If
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads a layout file into a new grid row marked with UID -2 so the next Save inserts it. The
    ''' assigned-users cell is left empty.
    ''' </summary>
    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        With dlgOpen
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                If .FileName <> "" Then
                    If IO.File.Exists(.FileName) Then
                        Dim sNewLayoutXML As String = IO.File.ReadAllText(.FileName)
                        If sNewLayoutXML <> "" Then
                            Dim row As New DataGridViewRow
                            row.CreateCells(flxLayouts)
                            row.Cells(colCreatedBy.Index).Value = frmMain2.lblCurrentUser.Text
                            row.Cells(colCreatedOn.Index).Value = Now
                            row.Cells(colEditedBy.Index).Value = frmMain2.lblCurrentUser.Text
                            row.Cells(colEditedOn.Index).Value = Now
                            ' The row name is the part after the last backslash, e.g.
                            ' "C:\Layouts\Front.xml" becomes "Front.xml".
                            row.Cells(colName.Index).Value = .FileName.Substring(.FileName.LastIndexOf("\") + 1)
                            row.Cells(colUID.Index).Value = -2
                            row.Cells(colXML.Index).Value = sNewLayoutXML
                            flxLayouts.Rows.AddRange(New DataGridViewRow() {row})
                            ' Selecting the imported row loads its name into txtLayoutName through
                            ' flxLayouts_SelectionChanged.
                            flxLayouts.Rows(flxLayouts.RowCount - 1).Selected = True
                        End If
                    End If
                End If
            End If
        End With
    End Sub
End Class
