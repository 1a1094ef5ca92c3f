' Lists source practices from a stored procedure, derives a target database name from the chosen
' practice name, and copies addresses, resources, appointment reasons and appointments from the
' source database into the target with set-based INSERT ... SELECT statements, all over the shared
' connection cnLocal. Choosing a practice fills the source database name and the target practice
' name. Editing the practice name regenerates a sanitized, server-unique target name, which is
' then filtered against strAllowed. Each copy step reports progress through SetLinkStatus and
' stops at its first failing statement, leaving rows from earlier statements in place. The
' appointment step resolves patients, cases, providers and types by looking them up in the target,
' so rows not found there get -1.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports DevExpress.XtraEditors

Partial Public Class frmUpgradeLytec
    Inherits System.Windows.Forms.Form

    Private Sub frmUpgradeLytec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToScreen()
        LoadLytecPractices()
    End Sub

    ''' <summary>
    ''' Fills tblLytecPractices and adds one combo item per row in the same order, so the combo's
    ''' SelectedIndex can be used directly as a row index into the table.
    ''' </summary>
    Private Sub LoadLytecPractices()
        tblLytecPractices = New DataTable("PRACTICES")
        Using cmdLytecPractices As New SqlCommand("PHX_SHARED.dbo.usp_FindPracticesWithNDCLytecVersion", cnLocal)
            cmdLytecPractices.CommandType = CommandType.StoredProcedure
            cmdLytecPractices.CommandTimeout = 120
            Using da As New SqlDataAdapter(cmdLytecPractices)
                da.Fill(tblLytecPractices)
            End Using
        End Using

        For Each row As DataRow In tblLytecPractices.Rows
            cboLytecPractice.Items.Add(row("PracticeName").ToString())
        Next
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps the selection back to its table row by index for the source DatabaseName. Setting the
    ''' practice name here fires txtPhxPracticeName_TextChanged, which derives the target database
    ''' name.
    ''' </summary>
    Private Sub cboLytecPractice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLytecPractice.SelectedIndexChanged
        txtLytecDBName.Text = tblLytecPractices.Rows(cboLytecPractice.SelectedIndex)("DatabaseName").ToString
        txtPhxPracticeName.Text = cboLytecPractice.Text
    End Sub

    ''' <summary>
    ''' Every edit to the practice name regenerates the target name and overwrites any manual edit
    ''' in txtPhxDBName. That assignment in turn fires txtPhxDBName_TextChanged, which strips
    ''' characters not in strAllowed.
    ''' </summary>
    Private Sub txtPhxPracticeName_TextChanged(sender As Object, e As EventArgs) Handles txtPhxPracticeName.TextChanged
        txtPhxDBName.Text = CreateDBName(txtPhxPracticeName.Text)
    End Sub

    ''' <summary>
    ''' Sanitizes before checking uniqueness, so the existence queries test the exact name that will
    ''' be proposed. Each call queries the server at least once, so one round trip happens per
    ''' keystroke in the practice name box.
    ''' </summary>
    Private Function CreateDBName(strInput As String) As String
        Dim strSanitized As String = SanitizeDatabaseName(strInput)
        Return GetUniqueDatabaseName(strSanitized)
    End Function

    ' Ensures that the database name is not reserved and uses valid characters
    Function SanitizeDatabaseName(strInput As String) As String
        ' Worked example: ' 2nd  Street Clinic! ' is trimmed, its whitespace run becomes '_', the
        ' '!' is removed, and the leading digit gets an underscore prefix, giving
        ' '_2nd_Street_Clinic'. Null, empty and whitespace-only input return the fallback name at
        ' once.
        If String.IsNullOrWhiteSpace(strInput) Then Return "UnnamedDatabase"

        ' Trim the input and replace spaces with underscores
        Dim strCleaned As String = strInput.Trim()
        ' \s+ also matches tabs and newlines, and each run of whitespace becomes a single
        ' underscore.
        strCleaned = Regex.Replace(strCleaned, "\s+", "_")

        ' Remove invalid characters (only allow letters, numbers, and underscores)
        strCleaned = Regex.Replace(strCleaned, "[^A-Za-z0-9_]", "")

        ' Collapse multiple consecutive underscores into a single underscore
        strCleaned = Regex.Replace(strCleaned, "_{2,}", "_")

        ' Trim leading and trailing underscores
        strCleaned = strCleaned.Trim("_"c)

        ' Ensure the name starts with a letter or underscore
        If strCleaned.Length > 0 AndAlso Char.IsDigit(strCleaned(0)) Then
            ' The prefix is added after the underscore trim so it is kept. A 128-character name
            ' grows to 129 here, and the length cut below then drops its last character.
            strCleaned = "_" & strCleaned
        End If

        ' Handle empty names after sanitization
        If String.IsNullOrEmpty(strCleaned) Then
            ' Reached when nothing valid remains; '!!!' and '___' both end up empty at this point.
            strCleaned = "UnnamedDatabase"
        End If

        ' Enforce SQL Server database name length limit (128 characters)
        If strCleaned.Length > 128 Then
            strCleaned = strCleaned.Substring(0, 128)
        End If

        Return strCleaned
    End Function

    Function GetUniqueDatabaseName(strBaseName As String) As String
        ' Check if the proposed database name exists
        If Not DatabaseNameExists(strBaseName) Then
            Return strBaseName
        End If

        ' If the name exists, start appending _1, _2, etc.
        Dim intSuffix As Integer = 1
        Dim strNewName As String

        Do
            Dim strSuffix As String = "_" & intSuffix.ToString()
            ' For suffix 12 the suffix '_12' is 3 characters, so the base is limited to 125 and a
            ' 128-character base loses its last three characters before the suffix is added.
            Dim intMaxBaseLength As Integer = 128 - strSuffix.Length

            ' Trim the base name if necessary to fit the new suffix
            Dim strTrimmedBase As String = strBaseName
            If strTrimmedBase.Length > intMaxBaseLength Then
                strTrimmedBase = strTrimmedBase.Substring(0, intMaxBaseLength)
            End If

            strNewName = strTrimmedBase & strSuffix

            ' Check if the new name exists
            If Not DatabaseNameExists(strNewName) Then
                Return strNewName
            End If

            intSuffix += 1
        Loop While intSuffix <= 9999 ' Arbitrary cap to avoid infinite loops

        ' Only reached when the base name and all 9999 suffixed names already exist. The exception
        ' propagates out of the TextChanged handler that started the name generation.
        Throw New Exception("Unable to generate a unique database name after 9999 attempts for base name: " & strBaseName)
    End Function

    ''' <summary>
    ''' Checks sys.databases on the server cnLocal is connected to, so uniqueness is server-wide.
    ''' The command does not open the connection, so cnLocal must already be open. COUNT(*) always
    ''' returns one row, so ExecuteScalar has a value to convert.
    ''' </summary>
    Private Function DatabaseNameExists(strDatabaseName As String) As Boolean
        ' Query to check if the database exists on the server
        Dim strQuery As String = "SELECT COUNT(*) FROM sys.databases WHERE name = @DatabaseName"
        Using sqlCmd As New SqlClient.SqlCommand(strQuery, cnLocal)  ' Using server-level connection
            sqlCmd.Parameters.AddWithValue("@DatabaseName", strDatabaseName)
            Dim intCount As Integer = CInt(sqlCmd.ExecuteScalar()) ' Execute query

            Return intCount > 0 ' Return True if database exists
        End Using
    End Function

    ''' <summary>
    ''' Drives the Select All and Select None buttons. Only controls whose names start with 'ck' are
    ''' changed, so any other check box keeps its state.
    ''' </summary>
    Private Sub SetAllCheckboxes(blnChecked As Boolean)
        ' Loop through all controls in the form to find checkboxes
        SetCheckboxesInContainer(Me, blnChecked)
    End Sub

    ''' <summary>
    ''' Recurses depth-first through nested containers. The name test ignores case, so 'CK' and 'Ck'
    ''' also match. A 'ck'-named control that is neither a CheckEdit nor a CheckBox is left alone,
    ''' but its children are still visited.
    ''' </summary>
    Private Sub SetCheckboxesInContainer(ctlContainer As Control, blnChecked As Boolean)
        For Each ctl As Control In ctlContainer.Controls
            If ctl.Name.StartsWith("ck", StringComparison.OrdinalIgnoreCase) Then
                If TypeOf ctl Is CheckEdit Then
                    DirectCast(ctl, CheckEdit).Checked = blnChecked
                ElseIf TypeOf ctl Is CheckBox Then
                    DirectCast(ctl, CheckBox).Checked = blnChecked
                End If
            End If

            'If the control has child controls, go through them
            If ctl.HasChildren Then
                SetCheckboxesInContainer(ctl, blnChecked)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Looks only at the direct children of gbTables, not nested ones. Returns True when any
    ''' 'll'-named LinkLabel's text begins with 'Err', which the 'Errors Encountered!' status set by
    ''' the copy steps does.
    ''' </summary>
    Private Function ErrorsExistInLinkLabels() As Boolean
        Dim blnErrorsExist As Boolean = False

        ' Loop through each control in the group box
        For Each ctl As Control In gbTables.Controls
            ' Check if the control is a LinkLabel and if the Name starts with ll
            If ctl.Name.StartsWith("ll", StringComparison.OrdinalIgnoreCase) Then
                If TypeOf ctl Is LinkLabel Then
                    ' Check if the Text of the LinkLabel starts with "Err"
                    If DirectCast(ctl, LinkLabel).Text.StartsWith("Err") Then
                        blnErrorsExist = True
                        Exit For ' Exit the loop if an error is found
                    End If
                End If
            End If
        Next

        Return blnErrorsExist
    End Function

    Private Sub cmdSelectAll_Click(sender As Object, e As EventArgs) Handles cmdSelectAll.Click
        SetAllCheckboxes(True)
    End Sub

    Private Sub cmdSelectNone_Click(sender As Object, e As EventArgs) Handles cmdSelectNone.Click
        SetAllCheckboxes(False)
    End Sub

    ''' <summary>
    ''' Catches text that bypasses KeyPress, such as pasted text or values assigned from
    ''' CreateDBName. The flag stops the reassignment below from re-entering this handler.
    ''' </summary>
    Private Sub txtPhxDBName_TextChanged(sender As Object, e As EventArgs) Handles txtPhxDBName.TextChanged
        ' Prevent recursive calls
        If blnUpdatingText Then Exit Sub

        Dim strOriginal As String = txtPhxDBName.Text
        Dim strSanitized As String = New String(strOriginal.Where(Function(c) strAllowed.Contains(c.ToString())).ToArray())

        If strOriginal <> strSanitized Then
            blnUpdatingText = True
            ' Moves the caret back by the number of characters removed. Example: pasting three
            ' characters with one disallowed leaves the caret at 2 instead of 3; Math.Max keeps it
            ' from going negative.
            Dim intCaret As Integer = txtPhxDBName.SelectionStart - (strOriginal.Length - strSanitized.Length)
            txtPhxDBName.Text = strSanitized
            txtPhxDBName.SelectionStart = Math.Max(0, intCaret)
            blnUpdatingText = False
        End If
    End Sub

    ''' <summary>
    ''' Control characters such as Backspace pass through so editing keys keep working. Any other
    ''' character not in strAllowed is swallowed before it reaches the box.
    ''' </summary>
    Private Sub txtPhxDBName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPhxDBName.KeyPress
        ' Reject invalid characters immediately
        If Not Char.IsControl(e.KeyChar) AndAlso Not strAllowed.Contains(e.KeyChar.ToString()) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmdUpgrade_Click(sender As Object, e As EventArgs) Handles cmdUpgrade.Click
        PerformDataConversion()
    End Sub

    ''' <summary>
    ''' Copies every source Address row in a single INSERT ... SELECT, so the statement inserts
    ''' either all rows or none. Type codes 0 to 3 map to A, E, F and R; any other value, including
    ''' NULL, maps to O.
    ''' </summary>
    Private Sub UpgradeAddresses()
        SetLinkStatus(llAddresses, "Upgrading...", Color.Blue, Nothing)

        Dim strSql As String = "INSERT INTO [PHX_PRACTICE].[dbo].[ADDRESS] ([QCODE],[ADDRESS_TYPE],[FULL_NAME],[LAST_NAME],[FIRST_NAME],[MIDDLE]"
        strSql += ",[ADDRESS1],[ADDRESS2],[CITY],[STATE],[ZIP],[PHONE],[EXT],[FAX],[MOBILE],[HOME_EMAIL],[WORK_EMAIL],[NPI],[TAXONOMY],[QUALIFIER1],[ID1],[QUALIFIER2],[ID2],[INACTIVE]) "
        strSql += "SELECT [Code], Case [Type] WHEN 0 then 'A' WHEN 1 THEN 'E' WHEN 2 THEN 'F' WHEN 3 THEN 'R' ELSE 'O' END AS ADDRESS_TYPE"
        strSql += ",[Name] AS FULL_NAME,[Last Name],[First Name],[Middle Initial],LEFT([Address 1], 50) AS ADDRESS1,LEFT([Address 2], 50) AS ADDRESS2,[City],[State]"
        ' Phone, fax and mobile keep what remains after removing parentheses, dashes, dots and
        ' spaces, so '(555) 123-4567' becomes '5551234567'. CONCAT treats a NULL plus-4 as empty,
        ' leaving just the zip code.
        strSql += ",CONCAT([Zip Code],[Zip Plus 4]) AS ZIP,REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS PHONE"
        strSql += ",[Extension],REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Fax], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS [Fax]"
        strSql += ",REPLACE(REPLACE(REPLACE(REPLACE(REPLACE([Mobile Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS [Mobile Phone],LEFT([Home Email],50) AS HOME_EMAIL,LEFT([Work Email], 50) AS WORK_EMAIL"
        ' The six EDI subqueries share one filter: rows for this address code whose provider,
        ' insurance, category and facility codes are all empty. TOP 1 without ORDER BY takes any
        ' one matching row, and ISNULL turns no match into ''.
        strSql += ",ISNULL((SELECT TOP 1 [NPI] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE CODE = addr.[Code] AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category]='' AND [Facility Code] = ''), '') AS NPI"
        strSql += ",ISNULL((SELECT TOP 1 [Taxonomy Code] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE CODE = addr.[Code] AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category]='' AND [Facility Code] = ''), '') AS TAXONOMY"
        strSql += ",ISNULL((SELECT TOP 1 [Legacy Qualifier 1] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE CODE = addr.[Code] AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category]='' AND [Facility Code] = ''), '') AS [QUALIFIER1]"
        strSql += ",ISNULL((SELECT TOP 1 [Legacy 1] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE CODE = addr.[Code] AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category]='' AND [Facility Code] = ''), '') AS [ID1]"
        strSql += ",ISNULL((SELECT TOP 1 [Legacy Qualifier 2] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE CODE = addr.[Code] AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category]='' AND [Facility Code] = ''), '') AS [QUALIFIER2]"
        strSql += ",ISNULL((SELECT TOP 1 [Legacy 2] FROM [LYTEC_PRACTICE].[dbo].[EDI IDs] WHERE CODE = addr.[Code] AND [Provider Code] = '' AND [Insurance Code] = '' AND [Ins Category]='' AND [Facility Code] = ''), '') AS [ID2]"
        strSql += ",[Inactive] FROM [LYTEC_PRACTICE].[dbo].[Address] addr"
        ' Placeholders are swapped for the real database names as plain text. The source name has
        ' ']' doubled so that it stays a valid bracketed identifier.
        strSql = strSql.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text & "]")
        strSql = strSql.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(strSql, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' The error text goes to SetLinkStatus and the step returns without the
                ' 'Complete!' status; ErrorsExistInLinkLabels looks for the resulting 'Err'
                ' prefix.
                SetLinkStatus(llAddresses, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        SetLinkStatus(llAddresses, "Complete!", Color.Green, Nothing)
    End Sub

    ''' <summary>
    ''' Runs resources, then reasons, then appointments. Appointments look up APPOINTMENT_TYPES by
    ''' display name, so the reasons must be inserted first. The first failure ends the method, and
    ''' rows from earlier stages stay in place.
    ''' </summary>
    Private Sub UpgradeAppointments()
        SetLinkStatus(llAppointment, "Upgrading Resources...", Color.Blue, Nothing)

        'Allow us to insert primary key values above seed
        Using cmd As New SqlCommand("SET IDENTITY_INSERT [" & txtPhxDBName.Text & "].dbo.RESOURCES ON", cnLocal)
            Try
                ' IDENTITY_INSERT is per session, so it only takes effect because every command
                ' here shares cnLocal. Keeping Resource Key as RESOURCES.UID lets the appointment
                ' resource references below still match.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llAppointment, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        Dim strSql As String = "INSERT INTO [PHX_PRACTICE].[dbo].[RESOURCES] ([UID], [Resource_Name],[Color],[ParentID],[Provider],[Slot_Length],[Max_Appts],[Inactive])"
        ' Every resource gets the fixed colour SeaGreen and -1 for ParentID and Provider, and is
        ' marked active. Base becomes the slot length.
        strSql += "SELECT [Resource Key],[Name],'SeaGreen',-1,-1,[Base],[Max Multi Bookings], 0 FROM [LYTEC_PRACTICE].[dbo].[Resource];"
        strSql = strSql.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text & "]")
        strSql = strSql.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(strSql, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llAppointment, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        Using cmd As New SqlCommand("SET IDENTITY_INSERT [" & txtPhxDBName.Text & "].dbo.RESOURCES OFF", cnLocal)
            Try
                ' Must be off before APPOINTMENTS is switched on, because SQL Server lets only one
                ' table per session have IDENTITY_INSERT ON at a time.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llAppointment, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        SetLinkStatus(llAppointment, "Upgrading Reasons...", Color.Blue, Nothing)
        strSql = "INSERT INTO [PHX_PRACTICE].[dbo].[APPOINTMENT_TYPES] ([DisplayName],[MenuCaption],[ApptColor],[Duration])"
        ' Description fills both DisplayName and MenuCaption. No UID is supplied, so the target
        ' assigns new identities, and appointments are later matched to these rows by text.
        strSql += "SELECT [Description],[Description],[Background Color],[Length] FROM [LYTEC_PRACTICE].[dbo].[Appointment Reason]"
        strSql = strSql.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text & "]")
        strSql = strSql.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(strSql, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llAppointment, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        SetLinkStatus(llAppointment, "Upgrading Appointments...", Color.Blue, Nothing)

        'Allow us to insert primary key values above seed
        Using cmd As New SqlCommand("SET IDENTITY_INSERT [" & txtPhxDBName.Text & "].dbo.APPOINTMENTS ON", cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llAppointment, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        strSql = "INSERT INTO [PHX_PRACTICE].[dbo].[APPOINTMENTS] ([UID], [PTID],[CASEID],[REPEATING_ID],[APPT_TYPE],[STATUS],[PROVIDER],[Resources_XML],[Resources],[WAITLIST]" & vbCrLf
        strSql += ",[APPT_START],[APPT_END],[DURATION],[APPT_FOR],[NOTE],[MOBILE],[HOME_PHONE],[WORK_PHONE],[WORK_EXT],[EMAIL],[CREATED_BY],[CREATED_ON]" & vbCrLf
        strSql += ",[MODIFIED_BY],[MODIFIED_ON],[PROCEDURE_CODE],[ELIGIBILITY_FLAG],[APPT_COLOR],[AUTHID])" & vbCrLf
        ' PTID is the first PATIENT whose QCODE equals the chart. CASEID repeats that patient
        ' lookup to find any one of the patient's cases. A missing patient or a patient with no
        ' case gives -1.
        strSql += "SELECT src.[Unique ID], ISNULL((SELECT TOP 1 UID FROM [PHX_PRACTICE].[dbo].PATIENT WHERE QCODE=src.Chart), -1) AS PTID, ISNULL((SELECT TOP 1 UID FROM [PHX_PRACTICE].[dbo].PATIENT_CASE WHERE PTID=ISNULL((SELECT TOP 1 UID FROM [PHX_PRACTICE].[dbo].PATIENT WHERE QCODE=src.Chart), -1)), -1) AS CASEID, -1 AS Repeating_ID," & vbCrLf
        ' The reason text is matched against the DisplayName values inserted in the reasons stage;
        ' an unmatched or NULL reason gives -1.
        strSql += "ISNULL((SELECT TOP 1 UID FROM [PHX_PRACTICE].[dbo].[APPOINTMENT_TYPES] WHERE DISPLAYNAME = src.[Reason]), -1) AS [APPT_TYPE],[STATUS]," & vbCrLf
        strSql += "ISNULL((SELECT TOP 1 UID FROM [PHX_PRACTICE].[dbo].PROVIDER WHERE QCODE = src.PROVIDER), -1) AS PROVIDER," & vbCrLf
        ' For resource 7 the XML holds a single ResourceId with Value 7, and RESOURCES becomes
        ' '||7|'. With no resource both columns are NULL, because '|' + NULL is NULL under the
        ' default null-concatenation setting.
        strSql += "CASE WHEN src.[Resource] IS NULL THEN NULL ELSE '<ResourceIds><ResourceId Type=""System.Int32"" Value=""' + CAST(src.[Resource] AS VARCHAR(10)) + '"" /></ResourceIds>' END AS Resources_Xml," & vbCrLf
        strSql += "'|' + CASE WHEN src.[Resource] IS NULL THEN NULL ELSE '|' + CAST(src.[Resource] AS VARCHAR(10)) + '|' END AS RESOURCES, 0 AS WAITLIST, DATEADD(SECOND, DATEDIFF(SECOND, 0, CAST(src.[Appt Time] AS TIME)), CAST(src.[Appt Date] AS DATETIME)) AS APPT_START," & vbCrLf
        ' Start adds the time's seconds since midnight to the date, so 09:30 adds 34200 seconds.
        ' End adds Length minutes, and a NULL, zero or negative length counts as 15.
        strSql += "DATEADD(MINUTE,CASE WHEN src.[Length] IS NULL OR src.[Length] <= 0 THEN 15 ELSE src.[Length] END, DATEADD(SECOND, DATEDIFF(SECOND, 0, CAST(src.[Appt Time] AS TIME)), CAST(src.[Appt Date] AS DATETIME))) AS APPT_END," & vbCrLf
        ' DURATION is text: 60 gives '1 hour', 120 gives '2 hours', 90 gives '90 Minutes', and a
        ' missing length gives '15 Minutes'.
        strSql += "CASE WHEN (CASE WHEN src.[Length] IS NULL OR src.[Length] <= 0 THEN 15 ELSE src.[Length] END) % 60 = 0" & vbCrLf
        strSql += "THEN CAST((CASE WHEN src.[Length] IS NULL OR src.[Length] <= 0 THEN 15 ELSE src.[Length] END) / 60 AS VARCHAR(10))" & vbCrLf
        strSql += "+ CASE WHEN (CASE WHEN src.[Length] IS NULL OR src.[Length] <= 0 THEN 15 ELSE src.[Length] END) / 60 = 1 THEN ' hour' ELSE ' hours' END" & vbCrLf
        strSql += " ELSE CAST((CASE WHEN src.[Length] IS NULL OR src.[Length] <= 0 THEN 15 ELSE src.[Length] END) AS VARCHAR(10)) + ' Minutes'END AS [DURATION]," & vbCrLf
        ' MOBILE and EMAIL are left as empty strings. The home and work phones are stripped the
        ' same way as in UpgradeAddresses.
        strSql += "src.Appointment as APPT_FOR, src.[Appointment Note] AS NOTE, '' AS MOBILE, REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(src.[Home Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS [HOME_PHONE]," & vbCrLf
        strSql += "REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(src.[Work Phone], '(', ''), ')', ''), '-', ''), '.', ''), ' ', '') AS [WORK_PHONE], src.[Work Extension] as WORK_EXT, '' AS EMAIL, src.[Create User] AS CREATED_BY, src.[Created Date - Auto] as CREATED_ON," & vbCrLf
        strSql += "src.[Modify User] AS MODIFIED_BY, src.[Modified Date - Auto]  AS MODIFIED_ON, src.[Procedure Code] as PROCEDURE_CODE, [Eligibility Verification Status] AS [ELIGIBILITY_FLAG], " & vbCrLf
        ' Maps the integer background colour to a name. Any value not listed, including NULL,
        ' becomes 'White', and two different values both map to 'Orange'.
        strSql += "CASE src.[Background Color] WHEN 16777215 THEN 'White' WHEN 8421504 THEN 'Gray'  WHEN 8454143  THEN 'Light Yellow' WHEN 255 THEN 'Red' WHEN 16776960 THEN 'Cyan'" & vbCrLf
        strSql += "WHEN 12632256 THEN 'Silver' WHEN 65535 THEN 'Yellow' WHEN 4227327 THEN 'Orange' WHEN 0 THEN 'Black' WHEN 16777088 THEN 'Light Cyan' WHEN 65280 THEN 'Lime'" & vbCrLf
        strSql += "WHEN 16744703 THEN 'Orchid' WHEN 8388863  THEN 'Deep Pink' WHEN 16711935 THEN 'Magenta' WHEN 8453888  THEN 'Spring Green' WHEN 32896 THEN 'Olive'" & vbCrLf
        strSql += "WHEN 65408 THEN 'Chartreuse' WHEN 4210816  THEN 'Brown' WHEN 33023 THEN 'Orange'WHEN 8454016  THEN 'Pale Green' WHEN 4194368 THEN 'Dark Purple' WHEN 4227072  THEN 'Dark Teal' WHEN 12615935 THEN 'Pink'" & vbCrLf
        strSql += "WHEN 12615808 THEN 'Periwinkle' ELSE 'White' END AS [APPT_COLOR], 1  AS AUTHID FROM [LYTEC_PRACTICE].[dbo].[Appointment] src;"
        ' The target replacement also rewrites the PATIENT, PATIENT_CASE, PROVIDER and
        ' APPOINTMENT_TYPES lookups, so they read from the target database.
        strSql = strSql.Replace("[PHX_PRACTICE]", "[" & txtPhxDBName.Text & "]")
        strSql = strSql.Replace("[LYTEC_PRACTICE]", "[" & txtLytecDBName.Text.Replace("]", "]]") & "]")

        Using cmd As New SqlCommand(strSql, cnLocal)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llAppointment, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        'Re-disable insert of primary key values
        Using cmd As New SqlCommand("SET IDENTITY_INSERT [" & txtPhxDBName.Text & "].dbo.APPOINTMENTS OFF", cnLocal)
            Try
                ' Switching it off restores normal identity generation for later inserts into
                ' APPOINTMENTS on this connection.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                SetLinkStatus(llAppointment, "Errors Encountered!", Color.Red, ex.Message)
                Exit Sub
            End Try
        End Using

        SetLinkStatus(llAppointment, "Complete!", Color.Green, Nothing)
    End Sub

End Class
