''' <summary>
''' Routes a signed-in user to one practice database and loads that user's form/field permissions
''' into dicUserSecurity before the main form is told a practice is open.
''' </summary>
Module modPracticeSession


    ''' <summary>
    ''' Called after a user successfully authenticates. Decides which practice to
    ''' connect to and routes accordingly.
    ''' </summary>
    Public Sub OpenPracticeFlow()

        ' An unauthenticated user gets no message and no practice.
        If Not gloCurrentUser.IsAuthenticated Then Exit Sub

        Dim dt As DataTable = GetAccessiblePractices(gloCurrentUser.UID)

        If dt.Rows.Count = 0 Then
            MsgBox("You do not currently have access to any practices. Contact your administrator.", , "No Practices Available")
            Exit Sub
        End If

        ' A user with exactly one accessible practice is never asked.
        If dt.Rows.Count = 1 Then
            ' Single practice — automatic
            ConnectToPractice(dt.Rows(0))
            Exit Sub
        End If

        ' Multiple practices — check LAST_PRACTICE
        If gloCurrentUser.HasLastPractice Then
            ' A remembered practice that is no longer in the accessible list is ignored, and the
            ' dialog is shown instead.
            Dim rows() = dt.Select("UID = " & gloCurrentUser.LastPracticeID)
            If rows.Length > 0 Then
                ConnectToPractice(rows(0))
                Exit Sub
            End If
        End If

        ' Fallback — show the dialog
        Using dlg As New frmOpenPractice
            ' Cancelling the dialog leaves no practice open.
            If dlg.ShowDialog() = DialogResult.OK Then
                ConnectToPractice(dlg.SelectedPractice)
            End If
        End Using

    End Sub


    ' Does a few things
    '   1. Change the SQL database
    '   2. sets our "open practice" variables with the selected user
    '   3. Updates PHX_SHARED.USERS to indicate this is the last practice this user opened, so they don't have to hunt for it again
    Public Sub ConnectToPractice(rowPractice As DataRow)

        Dim strDatabaseName As String = rowPractice("DATABASE_NAME").ToString()
        Dim iPracticeUID As Integer = CInt(rowPractice("UID"))

        ' 1. Switch the SQL connection to the practice database
        Try
            ' The database switch must succeed first; on failure nothing below runs, so the state
            ' variables and LAST_PRACTICE stay unchanged.
            cnLocal.ChangeDatabase(strDatabaseName)
        Catch ex As Exception
            MsgBox("Unable to open this practice: " & ex.Message, , "Error Opening Practice")
            Exit Sub
        End Try

        ' 2. Set up the state variables
        SwitchPractice(iPracticeUID)

        ' 3. Update the last practice
        Try
            Using cmd As New System.Data.SqlClient.SqlCommand("UPDATE PHX_SHARED.dbo.USERS SET LAST_PRACTICE = @PracticeUID WHERE UID = @UID", cnLocal)
                cmd.Parameters.AddWithValue("@PracticeUID", iPracticeUID)
                cmd.Parameters.AddWithValue("@UID", gloCurrentUser.UID)
                cmd.ExecuteNonQuery()
            End Using
            ' Also update the in-memory user object
            gloCurrentUser.LastPracticeID = iPracticeUID
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' 4. Set the user status to 1 (logged in to practice)
        Try
            ' Only a STATUS of 0 is moved to 1; other values are left alone.
            Using cmd As New System.Data.SqlClient.SqlCommand("UPDATE [USER_SECURITY] SET STATUS = 1 WHERE USER_UID = @UID AND STATUS=0", cnLocal)
                cmd.Parameters.AddWithValue("@UID", gloCurrentUser.UID)
                cmd.ExecuteNonQuery()
            End Using
            ' Also update the in-memory user object
            gloCurrentUser.LastPracticeID = iPracticeUID
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' 5. Populate dicUserSecurity, which holds all the permissions for forms/fields
        dicUserSecurity.Clear()

        Dim strToken As String = ""
        Dim strSignature As String = ""
        Dim strSalt As String = ""
        ' Deserialize, but only if we're allowed
        Using cmd As New System.Data.SqlClient.SqlCommand("SELECT * FROM USER_SECURITY WHERE USER_UID=@UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", gloCurrentUser.UID)
            Try
                Using dr As System.Data.SqlClient.SqlDataReader = cmd.ExecuteReader()
                    ' When several USER_SECURITY rows match, each verified row replaces the
                    ' previous dictionary, so the last one read wins.
                    While dr.Read()
                        strToken = dr("SECURITY_TOKEN").ToString()
                        strSignature = dr("TOKEN_SIGNATURE").ToString()
                        strSalt = dr("USER_QCODE").ToString()

                        If strToken <> "" Then
                            Dim strPlainToken As String = AES_Decrypt(strToken, gloAESPassword)

                            ' The signed text is USER_QCODE, U+001E, then the decrypted token, the
                            ' same layout CreateSecurityToken signs. If the signature fails,
                            ' dicUserSecurity stays empty and the user has no rights.
                            Dim strDataToVerify As String = strSalt & ChrW(&H1E) & strPlainToken
                            If VerifySignature(strDataToVerify, strSignature) Then
                                dicUserSecurity = DeserializeToken(strPlainToken)
                            End If
                        End If
                    End While
                End Using
            Catch ex As Exception
                ' A read failure exits here, so SetPracticeState(True) is not reached.
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        ' Must run after the token load, because it only raises forms already present in
        ' dicUserSecurity.
        If gloCurrentUser.IsSA Then
            InflateToFullAccess()
        End If

        frmMain2.SetPracticeState(True)
    End Sub

    Private Sub InflateToFullAccess()

        ' The keys are copied first because assigning through Item while enumerating Keys throws
        ' on .NET Framework.
        Dim lstKeys As New List(Of String)(dicUserSecurity.Keys)

        For Each strFormName In lstKeys
            ' 1 Or 2 Or 4 Or 8 Or 16 = 31, every standard right.
            dicUserSecurity.Item(strFormName) = PERM_VIEW Or PERM_ADD Or PERM_EDIT Or PERM_DELETE Or PERM_CRITICAL
        Next

    End Sub

End Module
