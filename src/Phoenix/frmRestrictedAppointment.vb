''' <summary>
''' Dialog that lets a second user approve an appointment that is otherwise restricted, by entering
''' a user code and password. The caller passes the restriction reason to InitializeValues before
''' showing the form, and Load displays it. OK stays disabled until both text boxes hold text. On
''' OK, the code looks up the user, checks the password hash, and decrypts and splits the stored
''' security tokens. It then tests the override bit, writes an audit entry and closes with OK;
''' Cancel closes with Cancel.
''' </summary>
Public Class frmRestrictedAppointment
    Private sPinkMessage As String

    ''' <summary>
    ''' Position of the token holding the override flag, so a user's token list needs at least 81
    ''' entries.
    ''' </summary>
    Private Const conSecurityIndex As Integer = 80

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Call this before showing the form, because Load copies the stored reason into the label.
    ''' </summary>
    Public Sub InitializeValues(ByVal sRestrictionReason As String)

        sPinkMessage = sRestrictionReason

    End Sub

    Private Sub txtUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged

        ' Plain And evaluates both lengths, and OK is enabled only when both fields are non-empty.
        If txtUserName.Text.Length > 0 And txtPassword.Text.Length > 0 Then
            cmdOK.Enabled = True
        Else
            cmdOK.Enabled = False
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim sPassword As String
        Dim aryUserTokens() As String
        Dim iUserID As Integer = -1
        Dim sPasswordHash As String = ""
        Dim encryptedString As String

        'retrieve the password associated with the username
        Using cmdLookupUser As New SqlClient.SqlCommand("SELECT UID, PASSWORD_HASH, SECURITY_HASH FROM PHX_SHARED.DBO.[USERS] WHERE QCODE=@QCODE", cnLocal)
            ' If several rows share the code, the loop leaves the last row's values.
            cmdLookupUser.Parameters.AddWithValue("@QCODE", txtUserName.Text)
            Try
                Using rReader As SqlClient.SqlDataReader = cmdLookupUser.ExecuteReader
                    Do While rReader.Read
                        iUserID = rReader(0)

                        sPasswordHash = rReader("PASSWORD_HASH").ToString()
                        encryptedString = rReader("SECURITY_HASH").ToString()
                        ' The decryption key joins the global AES password with the upper-cased
                        ' user code, and the plain text is split on Chr(30) into tokens.
                        sPassword = AES_Decrypt(encryptedString, gloAESPassword & txtUserName.Text.ToUpper())
                        aryUserTokens = sPassword.Split(Chr(30))
                    Loop
                End Using

            Catch ex As Exception
                ' Any failure during lookup or decryption shows the error and leaves the dialog
                ' open.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        ' iUserID keeps its initial -1 only when no row was read.
        If iUserID = -1 Then 'user does not exist
            MsgBox("This user code does not exist")
            txtUserName.Focus()
            txtUserName.SelectAll()
            Exit Sub
        End If

        'validate the users password using the same technique used for other password verifications
        If VerifyPassword(txtPassword.Text, sPasswordHash) = False Then
            MsgBox("Invalid Password for this User")
            txtPassword.Focus()
            txtPassword.SelectAll()
            Exit Sub
        End If

        'they are a valid user
        'check their security array for permission to override appointments
        Dim iSecurityTokens() As Byte
        ' A token list too short to hold the override entry is treated as having no clearance at all.
        If UBound(aryUserTokens) >= conSecurityIndex Then

            ReDim iSecurityTokens(UBound(aryUserTokens))
            For i = 0 To UBound(aryUserTokens)
                ' Non-numeric tokens count as 0.
                If IsNumeric(aryUserTokens(i)) Then iSecurityTokens(i) = aryUserTokens(i) Else iSecurityTokens(i) = 0
            Next
        Else
            MsgBox("This user does not have the proper clearance for this operation")
            txtUserName.Focus()
            txtUserName.SelectAll()
            Exit Sub
        End If


        ' Bit test on token 80: "48" (32+16) And 16 gives 16, which allows the override, while
        ' "32" gives 0, which refuses it.
        If iSecurityTokens(conSecurityIndex) And 16 Then 'OVERRIDE
            ' The audit entry is written before the dialog closes with OK.
            AuditTrail("Appointment Restriction", "O", "APPOINTMENT", -1, "Used user code " & txtUserName.Text & " to override an appointment restriction", "", "", "")
            DialogResult = Windows.Forms.DialogResult.OK
            Close()

        Else
            MsgBox("This user does not have the proper security permissions for this operation")
            txtUserName.Focus()
            txtUserName.SelectAll()
        End If


    End Sub

    Private Sub frmRestrictedAppointment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblRestrictionReason.Text = sPinkMessage

    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged

        ' Same rule as the user-name handler, so editing either field updates the OK button.
        If txtUserName.Text.Length > 0 And txtPassword.Text.Length > 0 Then
            cmdOK.Enabled = True
        Else
            cmdOK.Enabled = False
        End If
    End Sub
End Class
