' Dialog that lets the signed-in user replace their password; the user is identified by the
' current-user label on frmMain2, its text as QCODE and its Tag as UID. The OK button, F2 and
' Enter in a field all run SaveChange, and the dialog closes with DialogResult.OK only when it
' returns True. SaveChange reads the stored hash and verifies the typed current password. It then
' checks that the new and confirm fields match and meet policy, hashes using the site's
' case-sensitivity setting, writes the hash and records history. Any failure shows a message and
' returns False, leaving the form open for another try.
Imports System.Data.SqlClient
Public Class frmChangePassword
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        If SaveChange() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Checks stop at the first failure, showing lblError for empty or mismatched fields and a
    ''' message box for policy or database problems, then focusing the field to correct. Every query
    ''' runs on cnLocal, which must already be open.
    ''' </summary>
    Private Function SaveChange() As Boolean
        Dim currentHash As String = ""
        'Validate Field
        If txtCurrentPW.Text.Length = 0 Then
            lblError.Text = "Error: Please specify your existing password!"
            lblError.Visible = True
            txtCurrentPW.Focus()
            Return False
        End If

        If txtNewPW.Text.Length = 0 Then
            lblError.Text = "Error: Please specify a new password!"
            lblError.Visible = True
            txtNewPW.Focus()
            Return False
        End If

        Using cmd As New SqlCommand("SELECT PASSWORD_HASH FROM PHX_SHARED.DBO.USERS WHERE QCODE=@QCODE", cnLocal)
            cmd.Parameters.AddWithValue("@QCODE", frmMain2.lblCurrentUser.Text)
            Try
                Using rs As SqlDataReader = cmd.ExecuteReader
                    ' If several rows share the QCODE, the last one read wins; if none match,
                    ' currentHash stays empty and is still passed to VerifyPassword.
                    While rs.Read
                        currentHash = rs(0).ToString
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            End Try
        End Using
        '1 -> Verify current password
        If VerifyPassword(txtCurrentPW.Text, currentHash) = False Then
            MsgBox("Your existing password does not match what you put in the current password field.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Password Requirements Not Met")
            txtCurrentPW.SelectAll()
            txtCurrentPW.Focus()
            Return False
        End If

        ' This runs only after the current password is verified, so a wrong current password is
        ' reported before any mismatch between the new fields.
        If txtConfirmPW.EditValue <> txtNewPW.EditValue Then
            lblError.Text = "Error: The new password and confirm password do not match!"
            lblError.Visible = True
            txtNewPW.Focus()
            Return False
        End If

        '2 -> Validate New Password
        Dim validateNew As String = ValidateNewPassword(frmMain2.lblCurrentUser.Tag, txtConfirmPW.Text)
        ' ValidateNewPassword signals success with an empty string; any other text is the reason
        ' shown to the user.
        If validateNew <> "" Then
            MsgBox(validateNew, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Password Requirements Not Met")
            txtNewPW.SelectAll()
            txtNewPW.Focus()
            Return False
        End If

        ' Stays 0 when the policy table returns no row; with several rows, the last value read is
        ' used.
        Dim cs As Integer = 0
        '3 -> Get Case Sensitive Requirements
        Using getCS As New SqlCommand("SELECT [PW_CASE_SENSITIVE] FROM [PHX_SHARED].[dbo].[SITE_SECURITY_POLICY]", cnLocal)
            Try
                Using rs As SqlDataReader = getCS.ExecuteReader
                    While rs.Read
                        cs = rs(0)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            End Try
        End Using
        '4 -> Hashing 
        Dim isCaseSensitive As Boolean = IsPasswordCaseSensitive(cs)
        ' The case-sensitivity flag goes to HashPassword so that the stored hash follows the site
        ' policy read just above.
        Dim finalHash As String = HashPassword(txtNewPW.Text, isCaseSensitive)
        '5 -> Update into database
        ' CHANGE_PW=0 clears the forced-change flag and PW_CHANGED takes local time.
        Using cmd As New SqlCommand("UPDATE PHX_SHARED.DBO.USERS SET PASSWORD_HASH=@NEW_HASH, PW_CHANGED = @NOW, CHANGE_PW =0 WHERE UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@NEW_HASH", finalHash)
            cmd.Parameters.AddWithValue("@UID", frmMain2.lblCurrentUser.Tag)
            cmd.Parameters.AddWithValue("@Now", Now)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            End Try
        End Using
        '6 -> Call History Recording Function
        RecordPasswordHistory(frmMain2.lblCurrentUser.Tag, finalHash)

        'Password has been changed

        Return True
    End Function
    ''' <summary>
    ''' F2 saves exactly like the OK button, while Escape closes without setting DialogResult.
    ''' </summary>
    Private Sub frmChangePassword_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F2 Then
            If SaveChange() = True Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting existing text on focus lets a retry overwrite it, matching the SelectAll and Focus
    ''' calls made when SaveChange rejects input.
    ''' </summary>
    Private Sub txtCurrentPW_GotFocus(sender As Object, e As EventArgs) Handles txtCurrentPW.GotFocus
        If txtCurrentPW.Text.Length > 0 Then
            txtCurrentPW.SelectAll()
        End If
    End Sub

    Private Sub txtConfirmPW_GotFocus(sender As Object, e As EventArgs) Handles txtConfirmPW.GotFocus
        If txtConfirmPW.Text.Length > 0 Then
            txtConfirmPW.SelectAll()
        End If
    End Sub

    Private Sub txtNewPW_GotFocus(sender As Object, e As EventArgs) Handles txtNewPW.GotFocus
        If txtNewPW.Text.Length > 0 Then
            txtNewPW.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Enter in any of the three fields saves only when all three hold text; otherwise the key is
    ''' ignored and no error is shown.
    ''' </summary>
    Private Sub ENTERKEY_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCurrentPW.KeyDown, txtNewPW.KeyDown, txtConfirmPW.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCurrentPW.Text <> "" And txtNewPW.Text <> "" And txtConfirmPW.Text <> "" Then
                If SaveChange() Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub frmChangePassword_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
