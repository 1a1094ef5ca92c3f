' Edits a practice's user accounts: it resolves a typed QCODE, steps through the in-memory
' tblMasterUsers rows, prepares invitations and keeps the security-profile tree consistent. An
' unknown QCODE is looked up in the server-wide PHX_SHARED users table. A match is staged as an
' invited row under its real UID. A miss becomes a single placeholder row with UID -2. The
' form-level fields iCurrentRow, iUID and blnLoading are shared by every handler: iCurrentRow
' picks the row FillFields shows, iUID controls whether Save can be enabled, and blnLoading stops
' change handlers from reacting while code fills the controls.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmUsers
    Inherits phxBaseForm

    ''' <summary>
    ''' Runs when the typed QCODE is not in the lookup list. It first checks whether the code
    ''' already belongs to a user on the server. iExistingUserID stays -1 when nothing matches; if
    ''' several rows match, the last one read wins.
    ''' </summary>
    Private Sub lupQCODE_ProcessNewValue(sender As Object, e As ProcessNewValueEventArgs) Handles lupQCODE.ProcessNewValue
        Dim iExistingUserID As Integer = -1
        Using oCMD As New SqlCommand(cmdText:="SELECT UID FROM PHX_SHARED.DBO.USERS WHERE QCODE=@QCODE", connection:=cnLocal)
            ' The typed text goes in as a parameter, not concatenated, so quote characters in a
            ' QCODE cannot alter the statement.
            oCMD.Parameters.AddWithValue(parameterName:="@QCODE", value:=e.DisplayValue)
            Try
                Using oRdr As SqlDataReader = oCMD.ExecuteReader
                    Do While oRdr.Read
                        iExistingUserID = CType(oRdr(0), Integer)
                    Loop
                End Using
            Catch ex As Exception
                ' On a query failure the handler leaves with e.Handled still unset, so the editor
                ' does not accept the typed value and no row is staged.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        Dim sInitialQCode As String
        Dim drTheUser As DataRow
        ' A non-negative UID means the account exists on the server but is missing from this
        ' practice's user list.
        If iExistingUserID > -1 Then
            sInitialQCode = CType(e.DisplayValue, String)
            'User already exists, but we need to "ask" to add them...
            If MsgBox(Prompt:="This user already exists on this server, but has not been granted access to this practice. Would you like to add this site's EXISTING USER to access this practice?",
                      Buttons:=MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3,
                      Title:="Invite Existing User to this Practice?") = MsgBoxResult.Yes Then
                'A little fun here. We want to find their stuff in this practice.
                ClearFields()

                'We don't just want the FIRST record with -2, we want any record. We may have gotten into this trouble before with very similar code.
                'We just want a row with UID#-2 in here.
                Dim iRowCount As Integer = tblMasterUsers.Rows.Count - 1
                ' The loop runs backwards because Delete on a row that was only added locally
                ' removes it from Rows at once, shifting later indices; a forward loop would skip
                ' the row after each removal.
                For iRow As Integer = iRowCount To 0 Step -1
                    Dim drTheRow As DataRow = tblMasterUsers.Rows.Item(index:=iRow)
                    ' Reading a column of a deleted row throws, so deleted rows are skipped before
                    ' UID is read.
                    If drTheRow.RowState <> DataRowState.Deleted Then
                        If CType(drTheRow.Item(columnName:="UID"), Integer) = -2 Then
                            'Delete it and anything like it.
                            drTheRow.Delete()
                        End If
                    End If
                Next
                'Now add this record.
                drTheUser = Nothing
                'Try to find this "normally"
                For Each dr As DataRow In tblMasterUsers.Rows
                    If dr.RowState <> DataRowState.Deleted Then
                        ' If the practice list already has a live row with this UID, it is reused
                        ' rather than duplicated.
                        If CType(dr.Item("UID"), Integer) = iExistingUserID Then
                            drTheUser = dr
                            Exit For
                        End If
                    End If
                Next
                If drTheUser Is Nothing Then
                    ' The new row carries only the identity, the status and a zero failed-login
                    ' count; the remaining columns stay at their table defaults until the user is
                    ' saved.
                    drTheUser = tblMasterUsers.NewRow
                    drTheUser.Item(columnName:="UID") = iExistingUserID
                    drTheUser.Item(columnName:="QCODE") = sInitialQCode
                    drTheUser.Item(columnName:="ACCOUNT_STATUS") = 0 'Invited
                    drTheUser.Item(columnName:="INVALID_LOGIN_COUNT") = 0
                    tblMasterUsers.Rows.Add(drTheUser)
                End If
                ' Navigation and FillFields work from this index, so it must point at the staged
                ' row.
                iCurrentRow = tblMasterUsers.Rows.IndexOf(drTheUser)
                ' blnLoading must be set before optStatus is switched to index 0 below, because
                ' optStatus_EditValueChanging cancels a change to 0 unless loading is in progress.
                blnLoading = True
                dtpInvitedOn.EditValue = Now
                ' The expiry defaults to 14 days and is replaced by each numeric INVITE_EXPIRES
                ' value read, the last one winning; with a policy value of 30, the invite expires
                ' 30 days from now.
                Dim iExpireInterval As Integer = 14
                Using oCMD As New SqlCommand(cmdText:="SELECT [INVITE_EXPIRES] FROM [PHX_SHARED].[dbo].[SITE_SECURITY_POLICY]", connection:=cnLocal)

                    Try
                        Using oRdr As SqlDataReader = oCMD.ExecuteReader
                            Do While oRdr.Read
                                If IsNumeric(oRdr(0)) Then iExpireInterval = CInt(oRdr(0))
                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        ' blnLoading is cleared before leaving, or later template and status
                        ' changes would stay suppressed; the row staged above remains in the
                        ' table.
                        blnLoading = False
                        Exit Sub
                    End Try
                End Using
                dtpInviteExpires.EditValue = Now.AddDays(iExpireInterval) ' This gives us an option.
                txtInvitedBy.Text = frmMain2.lblCurrentUser.Text
                txtInvitedBy.Tag = frmMain2.lblCurrentUser.Tag
                txtInvitedBy.Enabled = False
                ' A real UID here lets the check-all and uncheck-all buttons enable Save.
                iUID = iExistingUserID
                txtInitialQCode.Text = sInitialQCode
                txtInitialQCode.Tag = iExistingUserID
                lupQCODE.Text = sInitialQCode
                optStatus.SelectedIndex = 0
                ' EditValue is set to the UID so the lookup shows the staged row's code.
                lupQCODE.EditValue = iExistingUserID
                ' Marking the event handled makes the editor accept the typed value instead of
                ' rejecting it.
                e.Handled = True
                lupSecurityTemplate.Focus()
                blnLoading = False
            Else
                ' On No or Cancel the typed value is rejected and nothing is staged.
                e.Handled = False
            End If
        Else
            'New user account
            ClearFields()
            ' Index 1 needs no blnLoading guard, because optStatus_EditValueChanging cancels only
            ' 0 and 3.
            optStatus.SelectedIndex = 1
            dtpInvitedOn.EditValue = Now 'Just "make sure"
            txtInitialQCode.Text = CType(e.DisplayValue, String)
            txtInvitedBy.Text = frmMain2.lblCurrentUser.Text
            txtInvitedBy.Tag = frmMain2.lblCurrentUser.Tag
            'Need to add a record to avoid indexing problem. THis needs to be caused on SAVE though.
            'Let's "help the environment" by making sure there's not lots of -2 rows in the tblMasterUsers table if they start adding new users over again...
            'Even though they do deleting when stuff is turned "off"...
            drTheUser = Nothing
            'Try to find this "normally"
            For Each dr As DataRow In tblMasterUsers.Rows
                ' Only the first live placeholder is reused, so retyping a new code rewrites that
                ' row instead of adding another -2 row.
                If dr.RowState <> DataRowState.Deleted Then
                    If CType(dr.Item("UID"), Integer) = -2 Then
                        drTheUser = dr
                        Exit For
                    End If
                End If
            Next
            If drTheUser Is Nothing Then
                drTheUser = tblMasterUsers.NewRow
                drTheUser.Item(columnName:="QCODE") = e.DisplayValue
                ' UID -2 marks an account that exists only in memory and has not yet been written
                ' to the server.
                drTheUser.Item(columnName:="UID") = -2
                tblMasterUsers.Rows.Add(drTheUser)
            Else
                'Just update the value here
                drTheUser.Item(columnName:="QCODE") = e.DisplayValue
            End If
            ' iCurrentRow and iUID both point at the placeholder, so navigation starts from it and
            ' Save stays possible because -2 is not -1.
            iCurrentRow = tblMasterUsers.Rows.IndexOf(drTheUser)
            lupQCODE.Text = CType(e.DisplayValue, String)
            lupQCODE.EditValue = -2
            iUID = -2

            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Each navigation button follows the same pattern. While Save is enabled the record has
    ''' unsaved changes, so the user is asked whether to save first. If Save is still enabled after
    ''' SaveFields, the save did not finish and the move is abandoned.
    ''' </summary>
    Private Sub lupQCODE_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles lupQCODE.ButtonClick

        Select Case e.Button.Caption
            Case "First"
                If cmdSave.Enabled Then
                    Select Case MsgBox(Prompt:="You have made changes to this record. Would you like to save first?", Buttons:=MsgBoxStyle.YesNoCancel, Title:="Save changes?")
                        Case MsgBoxResult.Yes
                            SaveFields()
                            If cmdSave.Enabled Then Exit Sub
                        Case MsgBoxResult.No
                            'NO Action
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
                ' Returning to the first row only reloads the fields when the form is not already
                ' there.
                If iCurrentRow > 0 Then
                    iCurrentRow = 0
                    FillFields()
                End If

            Case "Previous"
                If cmdSave.Enabled Then
                    Select Case MsgBox(Prompt:="You have made changes to this record. Would you like to save first?", Buttons:=MsgBoxStyle.YesNoCancel, Title:="Save changes?")
                        Case MsgBoxResult.Yes
                            SaveFields()
                            If cmdSave.Enabled Then Exit Sub
                        Case MsgBoxResult.No
                            'NO Action
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
                ' Moving back stops at row 0, so Previous on the first row does nothing.
                If iCurrentRow > 0 Then
                    iCurrentRow -= 1
                    FillFields()
                End If

            Case "Next"
                If cmdSave.Enabled Then
                    Select Case MsgBox(Prompt:="You have made changes to this record. Would you like to save first?", Buttons:=MsgBoxStyle.YesNoCancel, Title:="Save changes?")
                        Case MsgBoxResult.Yes
                            SaveFields()
                            If cmdSave.Enabled Then Exit Sub
                        Case MsgBoxResult.No
                            'NO Action
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
                ' Moving forward stops at the last index, including rows marked deleted, which
                ' Rows still holds.
                If iCurrentRow < (tblMasterUsers.Rows.Count - 1) Then
                    iCurrentRow += 1
                    FillFields()
                End If

            Case "Last"
                If cmdSave.Enabled Then
                    Select Case MsgBox(Prompt:="You have made changes to this record. Would you like to save first?", Buttons:=MsgBoxStyle.YesNoCancel, Title:="Save changes?")
                        Case MsgBoxResult.Yes
                            SaveFields()
                            If cmdSave.Enabled Then Exit Sub
                        Case MsgBoxResult.No
                            'NO Action
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
                ' Unlike First, this reloads the last row even when it is already showing.
                If iCurrentRow <= (tblMasterUsers.Rows.Count - 1) Then
                    iCurrentRow = tblMasterUsers.Rows.Count - 1
                    FillFields()
                End If

            ' Lookup empties the search text and opens the list in auto-search mode, so the user
            ' can type to filter from an empty list.
            Case "Lookup"
                _currentSearchText = ""
                lupQCODE.Text = ""
                lupQCODE.Properties.SearchMode = SearchMode.AutoSearch
                lupQCODE.ShowPopup()

        End Select
    End Sub

    Private Sub txtLastName_TextChanged(sender As Object, e As EventArgs) Handles txtLastName.TextChanged
        ' The full name joins the three parts with single spaces, so an empty middle name leaves
        ' two spaces, as in "Ann  Lee"; the three TextChanged handlers share this line.
        txtFullName.Text = txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text
    End Sub

    Private Sub txtFirstName_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged
        txtFullName.Text = txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text
    End Sub

    Private Sub txtMiddle_TextChanged(sender As Object, e As EventArgs) Handles txtMiddleName.TextChanged
        txtFullName.Text = txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text
    End Sub
    Private Sub lcgSecurity_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgSecurity.CustomButtonClick
        ' Header buttons are told apart by position: 0 checks all, 1 unchecks all, 2 expands and 3
        ' collapses the tree.
        If e.Button Is lcgSecurity.CustomHeaderButtons(0) Then
            'Check ALL
            For Each n As TreeNode In tvwSecurityProfile.Nodes
                TreeviewCheckAllRecursive(n)
            Next
            ' Bulk checking changes the profile, so Save is enabled only if the user may save and
            ' a record is selected (iUID not -1).
            cmdSave.Enabled = blnCanSave AndAlso iUID <> -1
        ElseIf e.Button Is lcgSecurity.CustomHeaderButtons(1) Then
            'UncheckAll
            For Each n As TreeNode In tvwSecurityProfile.Nodes
                TreeviewUnCheckAllRecursive(n)
            Next
            cmdSave.Enabled = blnCanSave AndAlso iUID <> -1
        ElseIf e.Button Is lcgSecurity.CustomHeaderButtons(2) Then
            'Expand All
            tvwSecurityProfile.ExpandAll()
        ElseIf e.Button Is lcgSecurity.CustomHeaderButtons(3) Then
            'Collapse All
            tvwSecurityProfile.CollapseAll()
        End If

    End Sub

    Private Sub TreeviewCheckAllRecursive(n As TreeNode)
        ' A Checked change made in code raises AfterCheck with TreeViewAction.Unknown, so
        ' tvwSecurityProfile_AfterCheck ignores it and does not cascade again.
        n.Checked = True
        For Each t As TreeNode In n.Nodes
            TreeviewCheckAllRecursive(n:=t)
        Next
    End Sub

    Private Sub TreeviewUnCheckAllRecursive(n As TreeNode)
        n.Checked = False
        For Each t As TreeNode In n.Nodes
            TreeviewUnCheckAllRecursive(n:=t)
        Next
    End Sub


    ''' <summary>
    ''' Filters keystrokes for a QCODE: characters listed in badChars are dropped. Once the lookup
    ''' text has 10 or more characters only Backspace passes, so with 10 typed an 11th letter is
    ''' dropped.
    ''' </summary>
    Private Sub txtQCode_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim badChars As String = "/\?%*:|<>][{}'""" 'cannot include or kick will get a query builder error with useragent suggestions
        If badChars.IndexOf(e.KeyChar) > -1 Then
            e.Handled = True
        ElseIf lupQCODE.Text.Length > 9 Then
            If e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub tvwSecurityProfile_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles tvwSecurityProfile.AfterCheck
        ' Only changes made by the user are handled; changes this handler makes in code come back
        ' with action Unknown and stop here, which prevents re-entry.
        If e.Action <> TreeViewAction.Unknown Then
            If e.Node.Checked = True Then
                'Make sure that parent nodes are also checked
                Dim nodParent As TreeNode = e.Node.Parent
                ' Checking a node walks up to the root, checking each ancestor, so a granted
                ' permission always has its parents granted.
                While nodParent IsNot Nothing
                    If Not nodParent.Checked Then nodParent.Checked = True
                    nodParent = nodParent.Parent
                End While
            Else
                'Uncheck any children that need to be
                UncheckChildNodes(nodParent:=e.Node)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears descendants depth-first. It recurses into every child even when that child is already
    ''' unchecked, so deeper checked nodes are still cleared.
    ''' </summary>
    Private Sub UncheckChildNodes(nodParent As TreeNode)
        For Each nodChild As TreeNode In nodParent.Nodes
            If nodChild.Checked = True Then nodChild.Checked = False
            UncheckChildNodes(nodParent:=nodChild)
        Next
    End Sub


    Private Sub lupSecurityTemplate_EditValueChanged(sender As Object, e As EventArgs) Handles lupSecurityTemplate.EditValueChanged
        If blnLoading Then Exit Sub
        ' Negative values mean no template. Otherwise the first template whose UID matches
        ' rebuilds the tree from that template's security token, signature and QCODE.
        If IsNumeric(lupSecurityTemplate.EditValue) Then
            If lupSecurityTemplate.EditValue > -1 Then
                'Get template string
                Dim drTemplate As DataRow() = tblSecurityTemplates.Select("UID=" & lupSecurityTemplate.EditValue)
                If drTemplate.Length > 0 Then SetupTreeviewRecursively(tvwSecurityProfile,
                                                                     drTemplate(0).Item("SECURITY_TOKEN").ToString,
                                                                     drTemplate(0).Item("TOKEN_SIGNATURE").ToString,
                                                                     drTemplate(0).Item("QCODE").ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prepares an empty record as an invitation: status 0, invited now, expiring after the site
    ''' policy's INVITE_EXPIRES days (default 14), invited by the current user. The steps mirror the
    ''' invite path in lupQCODE_ProcessNewValue.
    ''' </summary>
    Private Sub cmdInvite_Click(sender As Object, e As EventArgs)
        ClearFields()
        optStatus.SelectedIndex = 0
        dtpInvitedOn.EditValue = Now 'Just "make sure"
        Dim iExpireInterval As Integer = 14
        Using oCMD As New SqlCommand(cmdText:="SELECT [INVITE_EXPIRES] FROM [PHX_SHARED].[dbo].[SITE_SECURITY_POLICY]", connection:=cnLocal)

            Try
                Using oRdr As SqlDataReader = oCMD.ExecuteReader
                    Do While oRdr.Read
                        If IsNumeric(oRdr(0)) Then iExpireInterval = CInt(oRdr(0))
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        dtpInviteExpires.EditValue = Now.AddDays(iExpireInterval) ' This gives us an option.
        txtInvitedBy.Text = frmMain2.lblCurrentUser.Text
        txtInvitedBy.Tag = frmMain2.lblCurrentUser.Tag
        txtInvitedBy.Enabled = False
    End Sub

    Private Sub optStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles optStatus.SelectedIndexChanged
        'Change colors on group box and disable/enable fields depending on what they select.

        If optStatus.SelectedIndex = 0 Then
            With lcgGeneral
                .Text = "General Information - You can see this user's details once they login to this practice."
                .AppearanceGroup.ForeColor = Color.Red
                'These have to be in reverse order because the "Enabled" part denotes if programatically accessible, but then "Expand" on it disables its interface...
                .Enabled = False
                .Expanded = False
            End With
            optStatus.ReadOnly = True
            dtpInviteExpires.Enabled = True
            dtpInviteExpires.ReadOnly = False
        Else
            With lcgGeneral
                .Text = "General Information"
                .AppearanceGroup.ForeColor = Color.Black
                'These have to be in reverse order because the "Enabled" part denotes if programatically accessible, but then "Expand" on it disables its interface...
                .Enabled = True
                .Expanded = True
            End With
            optStatus.ReadOnly = False
            dtpInviteExpires.Enabled = False
            dtpInviteExpires.ReadOnly = True
        End If

    End Sub

    Private Sub optStatus_EditValueChanging(sender As Object, e As ChangingEventArgs) Handles optStatus.EditValueChanging
        If blnLoading Then Exit Sub
        ' The user cannot pick 0 (invited) or 3 directly; those values can only be set by code
        ' while blnLoading is True.
        If e.NewValue = 0 Then
            e.Cancel = True
        ElseIf e.NewValue = 3 Then
            e.Cancel = True
        End If
    End Sub


End Class
