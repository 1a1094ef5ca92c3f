' Manages a user's per-practice security settings on the security center form: it saves edits,
' enables the save button when settings change, permanently deletes a user's security row in one
' practice database, and blocks manual choice of status values the system sets itself. The change
' handlers do nothing while blnLoading is True, so filling the controls does not look like an
' edit. The shared BuildFullAccessToken fills and checks the whole tree on a form instance that is
' never shown, then passes it to modSecurityToken to make a token and signature.
Imports System.Windows.Forms
Imports System.Linq
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout

Partial Public Class frmSecurityCenter
    Inherits System.Windows.Forms.Form

    Private Sub cmdSavePracticeSettings_Click(sender As System.Object, e As System.EventArgs) Handles cmdSavePracticeSettings.Click
        SavePracticeSecurity()
    End Sub

    ''' <summary>
    ''' This is one handler for the tree, status, DBA, template and disable-date controls, so any of
    ''' these edits enables Save.
    ''' </summary>
    Private Sub PracticeSettings_Changed(sender As System.Object, e As System.EventArgs) Handles tvwSecurityProfile.AfterCheck, optStatus.SelectedIndexChanged, ckDBA.CheckedChanged, lupSecurityTemplate.EditValueChanged, dtpDisableOn.EditValueChanged
        If blnLoading = True Then Exit Sub
        cmdSavePracticeSettings.Enabled = True
    End Sub

    Private Sub cmdDeleteUserInPracticeSettings_Click(sender As System.Object, e As System.EventArgs) Handles cmdDeleteUserInPracticeSettings.Click
        If lupPracticeForUser.EditValue Is Nothing Then Exit Sub

        Dim sPracticeDisplay As String = lupPracticeForUser.Text
        ' EditValue holds the practice database name used in the SQL, while Text is the display
        ' name used only in the prompt and the audit text.
        Dim sPracticeDatabase As String = lupPracticeForUser.EditValue.ToString

        If MsgBox("This will PERMANENTLY delete " & txtLastName.Text & ", " & txtFirstName.Text & "'s security record for " & sPracticeDisplay & ". This cannot be undone - it is not the same as disabling access." & vbCrLf & vbCrLf & "Continue?", CType(MsgBoxStyle.Critical + MsgBoxStyle.YesNo, MsgBoxStyle), "Permanent Delete - Confirm") = MsgBoxResult.No Then Exit Sub

        ' A database name cannot be a SQL parameter, so it is bracket-quoted with any "]" doubled,
        ' and the user id is passed as a parameter.
        Using cmd As New SqlClient.SqlCommand("DELETE FROM [" & sPracticeDatabase.Replace("]", "]]") & "].dbo.USER_SECURITY WHERE USER_UID=@UID", modMain.cnLocal)
            cmd.Parameters.AddWithValue("@UID", iUserUID)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                ' Leaving here on failure means no audit rows are written for a delete that did
                ' not happen.
                Exit Sub
            End Try
        End Using

        ' Two audit entries are written, one in PHX_SHARED and one in the affected practice's own
        ' database.
        AuditTrail("USERS", "D", "USERS", iUserUID, "PERMANENTLY DELETED USER_SECURITY RECORD FOR PRACTICE: " & sPracticeDisplay & " (" & sPracticeDatabase & ")", "", "PHX_SHARED", sCurrentUser)
        AuditTrail("USERS", "D", "USERS", iUserUID, "USER_SECURITY RECORD PERMANENTLY DELETED BY SECURITY ADMINISTRATOR", "", sPracticeDatabase, sCurrentUser)

        ' The practice list is reloaded and the fields cleared so the deleted record's settings no
        ' longer stay on screen.
        LoadUserPractices(iUserUID)
        ClearPracticeSecurityFields()
    End Sub

    Private Sub optAccountStatus_EditValueChanging(sender As System.Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles optAccountStatus.EditValueChanging
        If blnLoading = False Then
            'Handle auto selection of Expired (2) and Locked (1)
            If e.NewValue = 1 OrElse e.NewValue = 2 Then
                MsgBox("Locked and Expired are set automatically by the system and cannot be selected manually.", MsgBoxStyle.OkOnly, "Not a manual option")
                ' Cancelling keeps the previous selection; only values 1 and 2 are refused for
                ' account status.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub optStatus_EditValueChanging(sender As System.Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles optStatus.EditValueChanging
        If blnLoading = False Then
            'Handle auto selection of Expired (2)
            If e.NewValue = 2 Then
                MsgBox("Expired is not user selectable, but automatic.", MsgBoxStyle.OkOnly, "Not a manual option")
                e.Cancel = True
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------
    '   BUILD FULL ACCESS SECURITY TOKEN
    '   Opens a hidden instance, expands "All Reports" for the given practice, checks all
    '   reports and parent nodes, then generates a signed security token.
    '----------------------------------------------------------------------------------------------------------------
    Public Shared Function BuildFullAccessToken(ByVal sPracticeDB As String, ByVal sQCode As String, ByRef sSignatureOut As String) As String
        ' The form is built with an empty string and Nothing, is never shown, and is disposed when
        ' the Using block ends.
        Using fsc As New frmSecurityCenter("", Nothing)
            'Expand the "All Reports" node and all its children so every report node is populated
            Dim nodAllReports As TreeNode = fsc.tvwSecurityProfile.Nodes.Find("nodeAllReports", True)(0)
            ' Report nodes for sPracticeDB are loaded first so they are in the tree when every
            ' node is checked and turned into the token.
            fsc.LoadReportSecurityNodesForPractice(nodAllReports, sPracticeDB)

            'Check every node in the tree
            For Each nod As TreeNode In fsc.tvwSecurityProfile.Nodes
                CheckAllRecursive(nod)
            Next

            ' The signature comes back through the ByRef sSignatureOut, and the token string is
            ' the function's result.
            Return modSecurityToken.CreateSecurityToken(fsc.tvwSecurityProfile, sQCode, sSignatureOut)
        End Using
    End Function

    Private Shared Sub CheckAllRecursive(ByVal nodCurrent As TreeNode)
        ' Each node is checked before its children, so every level from each root down ends up
        ' checked.
        nodCurrent.Checked = True
        For Each nod As TreeNode In nodCurrent.Nodes
            CheckAllRecursive(nod)
        Next
    End Sub

End Class
