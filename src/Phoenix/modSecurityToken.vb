Imports System.Security.Cryptography
Imports System.Text
Imports System.Data.SqlClient

''' <summary>
''' Permission bit flags, the tree-to-token round trip, token signing, password hashing and policy
''' checks, and audit diffs.
''' </summary>
Module modSecurityToken

    ' Permission bitmask
    Public Const PERM_VIEW As Integer = 1
    ''' <summary>
    ''' Each right is its own bit, so rights combine with Or and are tested with And. For example,
    ''' View plus Edit = 1 Or 4 = 5.
    ''' </summary>
    Public Const PERM_ADD As Integer = 2
    Public Const PERM_EDIT As Integer = 4
    Public Const PERM_DELETE As Integer = 8
    Public Const PERM_CRITICAL As Integer = 16

    ' ASCII control character constants
    Private Const cREC_SEP As Char = Chr(30)      ' U+001E Record Separator (delimits form/subform buckets)
    ''' <summary>
    ''' Form names must not contain U+001E or U+001F, or DeserializeToken will split or drop the
    ''' record.
    ''' </summary>
    Private Const cUNIT_SEP As Char = Chr(31)     ' U+001F Unit Separator (delimits name from value within a bucket)

    ' Plaintext password hashing parameters (PBKDF2)
    Private Const PW_HASH_ITERATIONS As Integer = 100000
    Private Const PW_HASH_BYTE_LENGTH As Integer = 32
    Private Const PW_SALT_BYTE_LENGTH As Integer = 16

    ''' <summary>
    ''' Allows 32, 64 and 128 as explicit Tag bits beyond the five standard rights.
    ''' </summary>
    Private ReadOnly setValidBits As New HashSet(Of Integer) From {1, 2, 4, 8, 16, 32, 64, 128}

    Private ReadOnly dicStandardBits As New Dictionary(Of String, Integer) From {
    {"View", PERM_VIEW},
    {"Add", PERM_ADD},
    {"Edit", PERM_EDIT},
    {"Delete", PERM_DELETE},
    {"Critical Field Edit", PERM_CRITICAL}
    }


    ''' <summary>
    ''' Changing these bytes makes every stored TOKEN_SIGNATURE fail, and those users load with no
    ''' permissions.
    ''' </summary>
    Private ReadOnly SigningKey As Byte() = Encoding.UTF8.GetBytes("REPLACE-WITH-REAL-KEY-MATERIAL")

    Public Function IsValidPermissionBit(oTagValue As Object) As Boolean
        If oTagValue Is Nothing Then Return False
        Dim iValue As Integer
        ' Only whole-integer text parses, so a Tag such as "1.0" is rejected.
        If Not Integer.TryParse(oTagValue.ToString(), iValue) Then Return False
        Return setValidBits.Contains(iValue)
    End Function


    Public Function GetBitForNode(nodPermission As TreeNode) As Integer
        ' Tagged leaf: Tag holds a valid bit value (as a string)
        If nodPermission.Tag IsNot Nothing AndAlso nodPermission.Tag.ToString().Length > 0 Then
            If IsValidPermissionBit(nodPermission.Tag) Then
                Return CInt(nodPermission.Tag)
            Else
                Throw New InvalidOperationException("Permission node '" & GetNodePath(nodPermission) & "' has a Tag ('" & nodPermission.Tag.ToString() & "') that is not one of the valid bit values (1,2,4,8,16,32,64,128). Check for a typo.")
            End If
        End If

        ' Untagged leaf: fall back to the Text -> bit map
        Dim iStd As Integer
        ' The match is exact and case-sensitive, so "view" does not map to PERM_VIEW.
        If dicStandardBits.TryGetValue(nodPermission.Text, iStd) Then Return iStd
        Throw New InvalidOperationException("Permission node '" & GetNodePath(nodPermission) & "' has no valid numeric Tag and its Text does not match a standard permission name. Assign an explicit bit value in Tag.")
    End Function

    ' Builds a readable path ("Forms > Patient Chart > Treatment") for error messages
    Private Function GetNodePath(nodPermission As TreeNode) As String
        Dim strPath As String = nodPermission.Text
        Dim nodParent As TreeNode = nodPermission.Parent
        While nodParent IsNot Nothing
            strPath = nodParent.Text & " > " & strPath
            nodParent = nodParent.Parent
        End While
        Return strPath
    End Function

    Private Function LooksNumeric(oTagValue As Object) As Boolean
        If oTagValue Is Nothing Then Return False
        Dim iValue As Integer
        Return Integer.TryParse(oTagValue.ToString(), iValue)
    End Function

    Private Function IsCategoryNode(nodCurrent As TreeNode) As Boolean
        ' A category has non-numeric Tag text. An empty or numeric Tag marks a leaf or a grouper.
        If nodCurrent.Tag Is Nothing OrElse nodCurrent.Tag.ToString().Length = 0 Then Return False
        Return Not LooksNumeric(nodCurrent.Tag)
    End Function

    '' TREEVIEW

    Public Sub WalkAndBuildPermissions(tv As TreeView, dicAllFormPermissions As Dictionary(Of String, Integer))
        For Each nodCurrent As TreeNode In tv.Nodes
            WalkNode(nodCurrent, dicAllFormPermissions)
        Next
    End Sub

    Private Sub WalkNode(nodCurrent As TreeNode, dicAllFormPermissions As Dictionary(Of String, Integer))

        If IsCategoryNode(nodCurrent) Then

            ' Category node: Tag is the form/subform name
            Dim strCategoryName As String = nodCurrent.Tag.ToString()
            Dim iCategoryFlags As Integer = 0

            ' Category contributes its own view flag if it is itself applicable
            If nodCurrent.Checked Then iCategoryFlags = iCategoryFlags Or PERM_VIEW

            ' OR in the flags of each directly-checked leaf child
            For Each nodChild As TreeNode In nodCurrent.Nodes
                ' A nested category becomes its own bucket, and its leaves add nothing to the
                ' parent's flags.
                If IsCategoryNode(nodChild) Then
                    ' A nested sub-category inside a category is folded into its own bucket too
                    WalkNode(nodChild, dicAllFormPermissions)
                ElseIf nodChild.Checked Then
                    ' For example, a checked category with checked Add and Edit leaves gives 1 Or
                    ' 2 Or 4 = 7.
                    iCategoryFlags = iCategoryFlags Or GetBitForNode(nodChild)
                End If
            Next

            ' Assignment overwrites, so if two categories share a Tag, the one walked last wins.
            dicAllFormPermissions.Item(strCategoryName) = iCategoryFlags

        Else
            ' Synthetic grouper node (Forms / Fields / Actions / etc.) - not a bucket itself, recurse into it
            For Each nodChild As TreeNode In nodCurrent.Nodes
                WalkNode(nodChild, dicAllFormPermissions)
            Next
        End If

    End Sub


    Public Sub ApplyPermissionsToTree(tv As TreeView, dicAllFormPermissions As Dictionary(Of String, Integer))
        For Each nodCurrent As TreeNode In tv.Nodes
            ApplyToNode(nodCurrent, dicAllFormPermissions)
        Next
    End Sub

    Private Sub ApplyToNode(nodCurrent As TreeNode, dicAllFormPermissions As Dictionary(Of String, Integer))

        If IsCategoryNode(nodCurrent) Then

            ' Category node: look up the flags and put their flags on its leaves
            Dim strCategoryName As String = nodCurrent.Tag.ToString()
            Dim iCategoryFlags As Integer = 0
            ' A category missing from the dictionary keeps 0, so it and all its leaves end up
            ' unchecked.
            dicAllFormPermissions.TryGetValue(strCategoryName, iCategoryFlags)

            nodCurrent.Checked = ((iCategoryFlags And PERM_VIEW) > 0)

            For Each nodChild As TreeNode In nodCurrent.Nodes
                If IsCategoryNode(nodChild) Then
                    ApplyToNode(nodChild, dicAllFormPermissions)
                Else
                    ' A leaf with a bad Tag throws here and stops the rest of the tree from being
                    ' applied.
                    Dim iLeafBit As Integer = GetBitForNode(nodChild)
                    nodChild.Checked = ((iCategoryFlags And iLeafBit) > 0)
                End If
            Next

        Else
            ' Synthetic grouper node - recurse
            For Each nodChild As TreeNode In nodCurrent.Nodes
                ApplyToNode(nodChild, dicAllFormPermissions)
            Next
        End If

    End Sub


    Public Function SerializeToken(dicPerms As Dictionary(Of String, Integer)) As String
        Dim sbToken As New StringBuilder()

        For Each kvpPerm As KeyValuePair(Of String, Integer) In dicPerms
            ' Each record is name, U+001F, decimal flags, U+001E. For example, "Patients" US "7"
            ' RS.
            sbToken.Append(kvpPerm.Key).Append(cUNIT_SEP).Append(kvpPerm.Value).Append(cREC_SEP)
        Next

        ' Drop the trailing record separator – not needed, and keeps the string tidy
        Return sbToken.ToString().TrimEnd(cREC_SEP)
    End Function

    Public Function DeserializeToken(sRawToken As String) As Dictionary(Of String, Integer)
        Dim dicPerms As New Dictionary(Of String, Integer)
        If String.IsNullOrEmpty(sRawToken) Then Return dicPerms

        ' Empty pieces are skipped, so a trailing or doubled separator is harmless.
        Dim arrRecords() As String = sRawToken.Split(cREC_SEP)

        For Each sRecord As String In arrRecords
            If sRecord.Length = 0 Then Continue For

            Dim arrFields() As String = sRecord.Split(cUNIT_SEP)

            ' A well-formed record is exactly [FormName, bit]
            If arrFields.Length <> 2 Then Continue For

            Dim iBit As Integer
            If Integer.TryParse(arrFields(1), iBit) Then
                ' A repeated form name keeps its last value.
                dicPerms(arrFields(0)) = iBit
            End If

        Next

        Return dicPerms
    End Function

    Public Function ComputeSignature(sRawToken As String) As String
        ' The HMAC runs over the UTF-8 bytes, and the 32-byte result becomes 44 Base64 characters.
        Using hmac As New HMACSHA256(SigningKey)
            Dim arrHash() As Byte = hmac.ComputeHash(Encoding.UTF8.GetBytes(sRawToken))
            Return Convert.ToBase64String(arrHash)
        End Using
    End Function

    Public Function VerifySignature(sRawToken As String, sStoredSignature As String) As Boolean
        ' A missing signature never verifies.
        If String.IsNullOrEmpty(sStoredSignature) Then Return False

        Dim sRecomputed As String = ComputeSignature(sRawToken)
        Return String.Equals(sRecomputed, sStoredSignature, StringComparison.Ordinal)
    End Function

    Public Function IsPasswordCaseSensitive(iPolicySetting As Integer) As Boolean
        ' 0 means case-insensitive. 1 and 2 are case-sensitive, and 2 also requires mixed case in
        ' ValidateNewPassword.
        Return iPolicySetting >= 1
    End Function

    Public Function HashPassword(sPlainTextPassword As String, blnCaseSensitive As Boolean) As String
        ' A case-insensitive password is uppercased before hashing, and the stored flag makes
        ' VerifyPassword do the same.
        Dim sPasswordToHash As String = If(blnCaseSensitive, sPlainTextPassword, sPlainTextPassword.ToUpper())
        Dim sCaseFlag As String = If(blnCaseSensitive, "1", "0")

        ' Passing a salt size makes the class generate a random 16-byte salt. The result is
        ' "flag:salt(24 chars):100000:hash(44 chars)".
        Using pbkdf2 As New Rfc2898DeriveBytes(sPasswordToHash, PW_SALT_BYTE_LENGTH, PW_HASH_ITERATIONS, HashAlgorithmName.SHA256)
            Dim arrSalt As Byte() = pbkdf2.Salt
            Dim arrHash As Byte() = pbkdf2.GetBytes(PW_HASH_BYTE_LENGTH)
            Return sCaseFlag & ":" & Convert.ToBase64String(arrSalt) & ":" & PW_HASH_ITERATIONS.ToString() & ":" & Convert.ToBase64String(arrHash)
        End Using
    End Function

    Public Function VerifyPassword(sPlainTextPassword As String, sStoredHash As String) As Boolean
        Try
            ' Any malformed stored value, including bad Base64 or a bad count, reaches the Catch
            ' and returns False.
            If String.IsNullOrEmpty(sStoredHash) Then Return False

            Dim arrParts() As String = sStoredHash.Split(":"c)
            If arrParts.Length <> 4 Then Return False

            Dim blnCaseSensitive As Boolean = (arrParts(0) = "1")
            Dim arrSalt As Byte() = Convert.FromBase64String(arrParts(1))
            ' The iteration count comes from the stored value, so hashes made with another count
            ' still verify.
            Dim iIterations As Integer = CInt(arrParts(2))
            Dim arrStoredHash As Byte() = Convert.FromBase64String(arrParts(3))

            Dim sPasswordToHash As String = If(blnCaseSensitive, sPlainTextPassword, sPlainTextPassword.ToUpper())

            Using pbkdf2 As New Rfc2898DeriveBytes(sPasswordToHash, arrSalt, iIterations, HashAlgorithmName.SHA256)
                ' The output length follows the stored hash rather than PW_HASH_BYTE_LENGTH.
                Dim arrComputedHash As Byte() = pbkdf2.GetBytes(arrStoredHash.Length)
                Return FixedTimeEquals(arrComputedHash, arrStoredHash)
            End Using

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Every byte is compared whatever the first mismatch, so the running time does not show where
    ''' two hashes differ.
    ''' </summary>
    Private Function FixedTimeEquals(a As Byte(), b As Byte()) As Boolean
        If a.Length <> b.Length Then Return False

        Dim iDiff As Integer = 0
        For i As Integer = 0 To a.Length - 1
            iDiff = iDiff Or (a(i) Xor b(i))
        Next

        Return iDiff = 0
    End Function


    ''' <summary>
    ''' Returns an empty string when the password passes; otherwise one message per line. With no
    ''' policy row, every rule stays off.
    ''' </summary>
    Public Function ValidateNewPassword(iUID As Integer, sNewPassword As String) As String
        ' Accumulate messages, joining with vbNewLine for a user-friendly report.
        Dim sbMessages As New StringBuilder()

        ' --- Load the site-wide password policy ---
        Dim blnPolicyNumbers As Boolean = False
        Dim blnPolicyCharacters As Boolean = False
        Dim iPolicyLen As Integer = 0
        Dim iPolicyCaseSensitive As Integer = 0
        Dim blnPolicyHistory As Boolean = False
        Dim iPolicyHxCount As Integer = 0
        Dim blnPolicyHxTime As Boolean = False
        Dim iPolicyHxDays As Integer = 0

        Using cmd As New System.Data.SqlClient.SqlCommand("SELECT PW_NUMBERS, PW_CHARACTERS, PW_LEN, PW_CASE_SENSITIVE, PW_HX, PW_HX_COUNT, PW_HX_TIME, PW_HX_DAYS FROM PHX_SHARED.dbo.SITE_SECURITY_POLICY", cnLocal)
            Using dr As System.Data.SqlClient.SqlDataReader = cmd.ExecuteReader()
                If dr.Read() Then
                    blnPolicyNumbers = CBool(dr("PW_NUMBERS"))
                    blnPolicyCharacters = CBool(dr("PW_CHARACTERS"))
                    iPolicyLen = CInt(dr("PW_LEN"))
                    iPolicyCaseSensitive = CInt(dr("PW_CASE_SENSITIVE"))
                    blnPolicyHistory = CBool(dr("PW_HX"))
                    iPolicyHxCount = CInt(dr("PW_HX_COUNT"))
                    blnPolicyHxTime = CBool(dr("PW_HX_TIME"))
                    iPolicyHxDays = CInt(dr("PW_HX_DAYS"))
                End If
            End Using
        End Using

        ' --- Length ---
        If sNewPassword.Length < iPolicyLen Then
            sbMessages.AppendLine("Password must be at least " & iPolicyLen & " characters long.")
        End If

        ' --- Required number ---
        If blnPolicyNumbers AndAlso Not sNewPassword.Any(AddressOf Char.IsDigit) Then
            sbMessages.AppendLine("Password must contain at least one number.")
        End If

        ' --- Required special character ---
        If blnPolicyCharacters AndAlso Not sNewPassword.Any(Function(c) Not Char.IsLetterOrDigit(c)) Then
            sbMessages.AppendLine("Password must contain at least one special character (e.g. @#$%^&*).")
        End If

        ' --- Mixed case (2 = required) ---
        If iPolicyCaseSensitive = 2 Then
            Dim blnHasUpper As Boolean = sNewPassword.Any(AddressOf Char.IsUpper)
            Dim blnHasLower As Boolean = sNewPassword.Any(AddressOf Char.IsLower)
            If Not (blnHasUpper AndAlso blnHasLower) Then
                sbMessages.AppendLine("Password must contain both upper case and lower case letters.")
            End If
        End If

        ' --- Must differ from the current password ---
        Dim sCurrentHash As String = ""
        Using cmd As New System.Data.SqlClient.SqlCommand("SELECT PASSWORD_HASH FROM PHX_SHARED.dbo.USERS WHERE UID = @UID", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iUID)
            Dim oResult As Object = cmd.ExecuteScalar()
            If oResult IsNot Nothing AndAlso Not IsDBNull(oResult) Then sCurrentHash = oResult.ToString()
        End Using
        ' Uses the stored hash's own case flag, so under a case-insensitive hash "Abc1" matches
        ' "ABC1".
        If sCurrentHash <> "" AndAlso VerifyPassword(sNewPassword, sCurrentHash) Then
            sbMessages.AppendLine("New password must be different from your current password.")
        End If

        ' --- History check (count-based and/or time-based, on USER_PW_HISTORY) ---
        If blnPolicyHistory OrElse blnPolicyHxTime Then
            ' Rows come back newest first, so iRowIndex 1 is the most recent entry. With
            ' PW_HX_COUNT 3, a match in rows 1 to 3 is rejected.
            Using cmd As New System.Data.SqlClient.SqlCommand("SELECT PASSWORD_HASH, PW_CHANGED FROM PHX_SHARED.dbo.USER_PW_HISTORY WHERE UID = @UID ORDER BY PW_CHANGED DESC", cnLocal)
                cmd.Parameters.AddWithValue("@UID", iUID)
                Using dr As System.Data.SqlClient.SqlDataReader = cmd.ExecuteReader()
                    Dim iRowIndex As Integer = 0
                    Dim blnCountViolation As Boolean = False
                    Dim blnTimeViolation As Boolean = False
                    While dr.Read()
                        iRowIndex = iRowIndex + 1
                        Dim sOldHash As String = dr("PASSWORD_HASH").ToString()
                        Dim dtChanged As Date = CDate(dr("PW_CHANGED"))
                        If VerifyPassword(sNewPassword, sOldHash) Then
                            If blnPolicyHistory AndAlso iRowIndex <= iPolicyHxCount Then blnCountViolation = True
                            ' DateDiff counts midnight crossings, so a change made late yesterday
                            ' counts as 1 day. With 90 days, a match exactly 90 days old is still
                            ' rejected.
                            If blnPolicyHxTime AndAlso DateDiff(DateInterval.Day, dtChanged, Now) <= iPolicyHxDays Then blnTimeViolation = True
                        End If
                    End While
                    If blnCountViolation Then
                        sbMessages.AppendLine("Password cannot match any of your last " & iPolicyHxCount & " passwords.")
                    End If
                    If blnTimeViolation Then
                        sbMessages.AppendLine("Password cannot match a password used within the last " & iPolicyHxDays & " days.")
                    End If
                End Using
            End Using
        End If

        ' TrimEnd removes the newline after the last message.
        ValidateNewPassword = sbMessages.ToString().TrimEnd()
    End Function


    Public Sub RecordPasswordHistory(iUID As Integer, sPasswordHash As String)
        ' The time comes from the server's GETDATE, the same clock the history query orders by.
        Using cmd As New System.Data.SqlClient.SqlCommand("INSERT INTO PHX_SHARED.dbo.USER_PW_HISTORY (UID, PASSWORD_HASH, PW_CHANGED) VALUES (@UID, @HASH, GETDATE())", cnLocal)
            cmd.Parameters.AddWithValue("@UID", iUID)
            cmd.Parameters.AddWithValue("@HASH", sPasswordHash)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function HasPermission(dicPerms As Dictionary(Of String, Integer), sFormName As String, iPermissionBit As Integer) As Boolean
        Dim iUserRights As Integer
        If dicPerms.TryGetValue(sFormName, iUserRights) Then
            ' True if any bit overlaps, so a mask of 6 passes with either Add or Edit. An unknown
            ' form returns False.
            Return (iUserRights And iPermissionBit) > 0
        End If
        Return False
    End Function

    Public Function BuildAuditDiff(row As DataRow, ParamArray colsToExclude As String()) As String
        Dim sDiff As New StringBuilder

        ' An added row has no Original version, so this must return before any Original value is
        ' read.
        If row.RowState = DataRowState.Added Then Return "CREATED"

        ' Loop through every column in the table
        For Each col As DataColumn In row.Table.Columns
            ' Skip the system columns we excluded
            If Array.IndexOf(colsToExclude, col.ColumnName) >= 0 Then Continue For

            ' NEW: Skip Binary and Memo/Note columns to save space in the audit trail
            If col.DataType Is GetType(Byte()) Then Continue For
            ' String columns with MaxLength -1, meaning no limit set, are skipped.
            If col.DataType Is GetType(String) AndAlso col.MaxLength = -1 Then Continue For

            Dim oOldVal As Object = row.Item(col, DataRowVersion.Original)
            Dim oNewVal As Object = If(row.RowState = DataRowState.Deleted, DBNull.Value, row.Item(col, DataRowVersion.Current))

            ' NEW: Convert values to strings and truncate if they exceed 100 characters
            Dim sOldText As String = oOldVal.ToString()
            Dim sNewText As String = oNewVal.ToString()

            If sOldText.Length > 100 Then sOldText = sOldText.Substring(0, 100) & "..."
            If sNewText.Length > 100 Then sNewText = sNewText.Substring(0, 100) & "..."

            ' Safely compare values (Equals handles Nulls slightly better than standard = comparisons)
            Try
                ' The full values are compared; truncation only shortens the text written to the
                ' diff.
                If Not oOldVal.Equals(oNewVal) Then
                    sDiff.Append(col.ColumnName & ": '" & sOldText & "' -> '" & sNewText & "'; ")
                End If
            Catch
                ' Ignore columns that don't support comparison or equality
            End Try
        Next

        Return sDiff.ToString()
    End Function

    ''' <summary>
    ''' Loads a serialized security token into the passed TreeView's Nodes collection and calls ApplyPermissionsToTree that actually makes the changes
    ''' </summary>
    Public Sub SetupTreeviewRecursively(tv As TreeView, strToken As String, strSignature As String, sSalt As String)

        ' 1. Populate the dictionary with our permissions for this user
        Dim dicForm As New Dictionary(Of String, Integer)

        ' An empty token, or one that decrypts to empty, applies an empty set with no message,
        ' which unchecks every node.
        If strToken <> "" Then
            ' 1a. Token = AES-256-CBC encrypted. Signature = HMAC-SHA256 of the raw token.
            Dim strPlainToken As String = AES_Decrypt(strToken, gloAESPassword)

            If strPlainToken <> "" Then
                ' 1b. Verify that this token was actually issued by the system
                Dim strDataToVerify As String = sSalt & cREC_SEP & strPlainToken

                If VerifySignature(strDataToVerify, strSignature) Then

                    ' 1c. Detokenize the plain text into a dictionary
                    dicForm = DeserializeToken(strPlainToken)
                Else
                    ' A missing/mismatched signature could indicate a tampered record -
                    ' do not apply the (empty) permission set.
                    MsgBox("This user's saved security settings could not be verified and have been reset. Please re-assign permissions and save.", MsgBoxStyle.Exclamation, "Security Token Issue")
                End If
            End If
        End If

        ' Always applied, so a failed verification leaves the whole tree unchecked.
        ApplyPermissionsToTree(tv, dicForm)

    End Sub

    ''' <summary>
    ''' Goes through every checked node in the tree and builds a dictionary where the key is a form or tab control's text
    ''' and the Int32 value represents the sum total of their rights.
    ''' </summary>
    Public Function CreateSecurityToken(tv As TreeView, sQCode As String, ByRef sSignatureOut As String) As String

        ' 1. Go through each setting and make a list
        Dim dicAllFormPermissions As New Dictionary(Of String, Integer)

        ' This will have the sum total of flags for EACH form
        WalkAndBuildPermissions(tv, dicAllFormPermissions)

        ' 2. Tokenize the string into a string
        Dim strSerializedToken As String = SerializeToken(dicAllFormPermissions)
        ' The signature covers sQCode plus the plaintext, not the ciphertext, so the same QCode
        ' must be supplied when verifying.
        sSignatureOut = ComputeSignature(sQCode & cREC_SEP & strSerializedToken)        ' <-- Signature goes in the USER_SECURITY table's TOKEN_SIGNATURE field
        ' At this point strSerializedToken looks like this:
        '	Form Name a 1 RECORD_SEPARATOR FormName b 16 RECORD_SEPARATOR FormNameSubitem a 6 RECORD_SEPARATOR


        ' 3. Encrypt it
        CreateSecurityToken = AES_Encrypt(strSerializedToken, gloAESPassword)

        ' 4. CreateSecurityToken is the value that goes in the SECURITY_TOKEN field of the USER_SECURITY table
        '    token signature goes in the USER_SECURITY.TOKEN_SIGNATURE field

    End Function

End Module
