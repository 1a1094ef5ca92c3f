' Shared state and helpers for a Windows Forms application backed by SQL Server. The public fields
' hold the current patient, visit, case, lookup, report and connection settings, so any form can
' set them and any other can read them. The helpers cover keystroke and leave-time validation for
' text boxes, rewriting SQL text (dropping unfilled {placeholders}, injecting WHERE conditions),
' rebuilding a table from a script file, exporting rows as INSERT statements, generating chart
' codes, showing patient warnings, and paging through the public NPI Registry. Most database
' helpers run on the shared cnLocal connection, which must already be open. Most of them show SQL
' errors in a message box and return an empty or default value instead of throwing.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Ionic.Crc
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports System.Net
Imports System.Windows.Forms

''' <summary>
''' Module members are shared by the whole process, so a value set by one form stays in place until
''' another caller overwrites it.
''' </summary>
Module modMain

    Public gloCurrentPatID As Long
    Public gloCurrentVISITID As Integer
    Public gloCurrentPatChart As String
    Public gloAuthID As String
    Public gloCurPatName As String
    Public gloCurPatSal As String
    Public gloCurPatLName As String
    Public gloCurPatFName As String
    Public gloCurPatMName As String
    Public gloCurrentCase As String
    Public gloCurrentCaseID As Long
    Public gloCurrentAID As String
    Public tblCurrentUser As DataTable
    Public gloAESPassword As String = "<AES_PASSPHRASE>"
    Public gloRecentPatientQCode As String

    Public dicUserSecurity As New Dictionary(Of String, Integer)
    Public gloBackupID As Integer = -1
    Public gloLookupMultiSelect As Integer = -1
    Public gloConnectionString As String = ""
    Public sgloPMDBName As String = ""
    Public sgloPMType As String = ""
    Public sgloPMPath As String = ""
    Public sgloServerType As String = "Remote"
    Public sgloCurrentInstance As String = ""
    Public sgloPMInstance As String = ""
    Public sgloPMUser As String = ""
    Public sgloPMPassword As String = ""
    Public gloListboxTextbox As TextBox
    Public gloCurrentUserPIN As String
    Public gloCurrentUserImportPath As String
    Public gloCurrentTemplate As String
    Public gloLookupFile As String
    Public gloLookupSort As String
    Public gloLookupWhere As String
    Public gloLookupResult As String
    Public gloFileToLoad As String
    Public gloSourceForm As String
    Public gloInitialExamReport As String
    Public gloDailyNoteReport As String
    Public gloAnnualNoteReport As String
    Public gloProgressReport As String
    Public gloDischargeReportFile As String
    Public gloDate As Date
    Public gloComparativeVisitType As String
    Public gloLocalDataFolder As String
    Public gloTempDataTable As DataTable

    Public gloDVTemplate As String
    Public gloDVData As String
    Public gloDVPtChart As String
    Public gloDVVisitID As Long
    Public gloDVEType As Byte
    Public Const conEncountersAll As Byte = 0
    Public Const conEncountersInitial As Byte = 1
    Public Const conEncountersDaily As Byte = 2
    Public Const conEncountersProgress As Byte = 3
    Public Const conEncountersDischarge As Byte = 4
    Public gloDVMode As Byte
    Public Const conModeReport As Byte = 0
    Public Const conModeEditTemplate As Byte = 1
    Public Const conModeQuestionaire As Byte = 2
    Public Const conModeVisits As Byte = 3
    Public Const conModeVisitsSinglePatient As Byte = 4
    Public Const conModePrintNow As Byte = 5
    Public Const conModePrintGym As Byte = 6
    Public Const conModePrintHome As Byte = 7
    Public Const conModePrintMultiple As Byte = 8
    Public Const conModePreviewMultiple As Byte = 9
    Public Const conModeExportMultiple As Byte = 10
    Public Const conModePrintNowWithExercises As Byte = 11


    ''' <summary>
    ''' The permission values are distinct powers of two, so they can be combined into one mask and
    ''' tested singly with And; for example 1 Or 2 Or 4 gives 7, and 7 And 8 is 0.
    ''' </summary>
    Public Const concanView As Integer = 1
    Public Const concanAdd As Integer = 2
    Public Const concanEdit As Integer = 4
    Public Const concanDelete As Integer = 8
    Public Const concanOther1 As Integer = 16
    Public Const concanOther2 As Integer = 32
    Public Const concanOther3 As Integer = 64
    Public bytSecurity As Byte

    Public cnLocal As SqlConnection
    Public cnPM As SqlConnection
    Public ZipLookup As Dictionary(Of String, String)
    Public gloInsType As Short

    Public gloFormLoadModifier As String

    Public gloImagePath As String
    Public gloWordPadText As String

    Public gloGymProgName As String
    Public gloRptParameters() As String
    Public gloRptOutputMethod As Integer
    Public gloRptExportFormat As Integer
    Public gloRptExportFileName As String
    Public dsReport As DataSet

    Public igloDBversion As Integer
    Public Const conDBVersionThisEXEUses As Integer = 25

    Public Const fgChecked As Byte = 253
    Public Const fgUnChecked As Byte = 168

    Public acsZip As AutoCompleteStringCollection
    Public gloAppt As DevExpress.XtraScheduler.Appointment
    Public gloApptUID As Long
    Public iAKState As Integer = -1

    ''' <summary>
    ''' Strips every condition whose value is still an unfilled {name} placeholder from a query
    ''' template, then repairs the AND/OR/WHERE/ORDER BY text left behind so the statement still
    ''' parses.
    ''' </summary>
    Public Function CleanSQLQuery(ByVal strSQL As String) As String
        ' The removals run from the most specific pattern to the least: BETWEEN, single
        ' comparisons, IN lists, then any stray braces. For example "SELECT * FROM T WHERE A = {x}
        ' AND B = 1 ORDER BY C" loses "A = {x}", leaving "WHERE  AND B = 1". The connector pass
        ' then turns that into "WHERE B = 1 ORDER BY C". A BETWEEN counts as unfilled when either
        ' of its bounds is a placeholder.
        Dim result As String = strSQL

        ' Remove incomplete BETWEEN clauses
        result = System.Text.RegularExpressions.Regex.Replace(
        result,
        "[\w\.\[\]]+\s+BETWEEN\s+(\{[^}]+\}\s+AND\s+(\{[^}]+\}|[^\s]+)|[^\s]+\s+AND\s+\{[^}]+\})",
        "",
        System.Text.RegularExpressions.RegexOptions.IgnoreCase
        )

        ' Remove incomplete single comparisons
        result = System.Text.RegularExpressions.Regex.Replace(
        result,
        "[\w\.\[\]]+\s*(=|<>|!=|>=|<=|>|<|LIKE|NOT LIKE)\s*\{[^}]+\}",
        "",
        System.Text.RegularExpressions.RegexOptions.IgnoreCase
        )

        ' Remove incomplete IN clauses with parameters
        result = System.Text.RegularExpressions.Regex.Replace(
        result,
        "[\w\.\[\]]+\s+(?:NOT\s+)?IN\s*\(\s*(\{[^}]+\}\s*,?\s*)+\)",
        "",
        System.Text.RegularExpressions.RegexOptions.IgnoreCase
        )

        ' Remove standalone curly-brace parameters that weren't removed above
        result = System.Text.RegularExpressions.Regex.Replace(
        result,
        "\{[^}]+\}",
        "",
        System.Text.RegularExpressions.RegexOptions.IgnoreCase
        )

        ' Clean up connector words
        Dim previous As String
        ' The connector rules are repeated until a pass changes nothing, because removing one
        ' connector can expose another; "WHERE AND OR X=1" needs two passes. Each pass only
        ' deletes text, so the loop always ends.
        Do
            previous = result

            ' Remove empty WHERE clauses
            result = System.Text.RegularExpressions.Regex.Replace(
            result,
            "(WHERE\s+)(AND|OR)\s+",
            "$1",
            System.Text.RegularExpressions.RegexOptions.IgnoreCase
            )

            ' Remove trailing AND/OR before ORDER BY / end
            result = System.Text.RegularExpressions.Regex.Replace(
            result,
            "\s+(AND|OR)\s+(ORDER\s+BY|GROUP\s+BY|HAVING|$)",
            " $2",
            System.Text.RegularExpressions.RegexOptions.IgnoreCase
            )

            ' Collapse back-to-back connectors
            result = System.Text.RegularExpressions.Regex.Replace(
            result,
            "\s+(AND|OR)\s+(AND|OR)\s+",
            " $2 ",
            System.Text.RegularExpressions.RegexOptions.IgnoreCase
            )
        Loop While result <> previous

        ' Remove dangling WHERE with nothing after it
        result = System.Text.RegularExpressions.Regex.Replace(
        result,
        "WHERE\s*(ORDER\s+BY|GROUP\s+BY|HAVING|$)",
        "$1",
        System.Text.RegularExpressions.RegexOptions.IgnoreCase
        )
        ' The earlier rule already drops a WHERE that is followed by ORDER BY, GROUP BY, HAVING or
        ' the end; this one also catches a WHERE left with trailing spaces only. For example
        ' "SELECT * FROM T WHERE A = {x}" becomes "SELECT * FROM T".
        result = System.Text.RegularExpressions.Regex.Replace(
        result,
        "WHERE\s*$",
        "",
        System.Text.RegularExpressions.RegexOptions.IgnoreCase
        )

        ' Remove trailing ORDER BY with nothing after it
        result = System.Text.RegularExpressions.Regex.Replace(
        result,
        "ORDER\s+BY\s*$",
        "",
        System.Text.RegularExpressions.RegexOptions.IgnoreCase
        )

        ' Normalize whitespace
        result = System.Text.RegularExpressions.Regex.Replace(
        result,
        "\s{2,}",
        " "
        ).Trim()

        ' Runs of whitespace are collapsed to one space and the ends are trimmed, so the gaps left
        ' by the removed conditions disappear.
        Return result
    End Function
    ''' <summary>
    ''' Selects which handler AssignValidation attaches; numbers, letters and phone filter
    ''' keystrokes as they are typed, while Not_Null and Email check the whole text when focus
    ''' leaves.
    ''' </summary>
    Public Enum ValidationType
        Only_Numbers = 1
        Only_Characters = 2
        Not_Null = 3
        Only_Email = 4
        Phone_Number = 5
    End Enum

    ''' <summary>
    ''' Each call adds another handler, so calling it twice for the same box with the same type
    ''' makes that handler run twice per event. Several different types can be stacked on one box.
    ''' </summary>
    Public Sub AssignValidation(ByRef CTRL As TextBox, ByVal Validation_Type As ValidationType)

        Dim txtCTRL As TextBox = CTRL

        Select Case Validation_Type

            Case ValidationType.Only_Numbers
                AddHandler txtCTRL.KeyPress, AddressOf number_Leave

            Case ValidationType.Only_Characters
                AddHandler txtCTRL.KeyPress, AddressOf OCHAR_Leave

            Case ValidationType.Not_Null
                AddHandler txtCTRL.Leave, AddressOf NotNull_Leave

            Case ValidationType.Only_Email
                AddHandler txtCTRL.Leave, AddressOf Email_Leave

            Case ValidationType.Phone_Number
                AddHandler txtCTRL.KeyPress, AddressOf Phonenumber_Leave

        End Select

    End Sub

    Public Sub number_Leave(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim TXB As TextBox = CType(sender, TextBox)

        ' A key passes if it is a digit, a dot or backspace (code 8), except that a dot is refused
        ' once the text already holds one. For example, with "3.5" in the box both "." and "-" are
        ' swallowed. Setting KeyChar to Chr(0) and Handled to True stops the key from reaching the
        ' box.
        If (InStr("1234567890" & ".", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8) Or (e.KeyChar = "." And InStr(TXB.Text, ".") > 0) Then
            e.KeyChar = Chr(0)
            e.Handled = True
        End If
    End Sub

    Public Sub Phonenumber_Leave(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim TXB As TextBox = CType(sender, TextBox)

        ' Same rule as number_Leave with brackets, hyphen, plus and space also allowed, so "+1
        ' (555) 123-4567" can be typed; the single-dot limit still applies.
        If (InStr("1234567890" & ".()-+ ", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8) Or (e.KeyChar = "." And InStr(TXB.Text, ".") > 0) Then
            e.KeyChar = Chr(0)
            e.Handled = True
        End If
    End Sub

    Public Sub OCHAR_Leave(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Works the other way round from the number filter: it lists what to block (digits and the
        ' listed symbols) and lets everything else through, including letters, spaces, backspace
        ' and punctuation not in the list.
        If InStr("1234567890" & "!@#$%^&*()_+" & "=-", e.KeyChar) > 0 Then
            e.KeyChar = Chr(0)
            e.Handled = True
        End If
    End Sub

    Public Sub NotNull_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TXB As TextBox = CType(sender, TextBox)
        ' Text made only of spaces counts as empty. Calling Focus from inside the Leave handler
        ' pulls the cursor back, so the user cannot tab past the field until it is filled.
        If TXB.Text.Trim = "" Then
            MsgBox("This field Must be filled!")
            TXB.Focus()
        End If
    End Sub

    Public Sub Email_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim vpattern As String = "^([0-9a-zA-Z]([-.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,3})$"
        Dim vregex As System.Text.RegularExpressions.Regex
        Dim validEmailAddress As System.Text.RegularExpressions.Match

        Dim TXB As TextBox = CType(sender, TextBox)

        ' Only a truly empty box is skipped. A box holding just spaces is trimmed to empty before
        ' matching, so it fails and is flagged.
        If TXB.Text = "" Then
            Exit Sub
        End If
        validEmailAddress = System.Text.RegularExpressions.Regex.Match(Trim(TXB.Text), vpattern, System.Text.RegularExpressions.RegexOptions.IgnoreCase)

        If validEmailAddress.Success = False Then

            System.Windows.Forms.MessageBox.Show("Please Enter a valid Email Address", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The red background stays until a later Leave finds a valid address and sets it back
            ' to white.
            TXB.BackColor = System.Drawing.Color.Red
            TXB.Focus()

        Else
            TXB.BackColor = System.Drawing.Color.White
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when every character is one of 0–9, so "-5" and "1.0" give False. An empty
    ''' string gives True because the loop never runs.
    ''' </summary>
    Public Function IsWholeInteger(ByVal sInput As String) As Boolean
        Dim strLegal As String
        Dim x As Integer
        strLegal = "1234567890"
        For x = 0 To sInput.Length - 1
            If Not strLegal.Contains(sInput.Substring(x, 1)) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Recomputes the encrypted form of the upper-cased serial and name, joined by the control
    ''' character 30, and compares it with sAK. This works because AES_Encrypt gives the same output
    ''' every time for the same input and passphrase. Upper-casing makes serial and name
    ''' case-insensitive, but sAK must match exactly.
    ''' </summary>
    Public Function ValidateSiteSerial(ByVal sSerial As String, ByVal sAK As String, ByVal sName As String) As Boolean
        If sAK = AES_Encrypt(sSerial.ToUpper & ChrW(30) & sName.ToUpper, "<SITE_SERIAL_PASSPHRASE>") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Resolves a bracketed smart-fill token for the patient in gloCurrentPatChart. The name tokens
    ''' return their text directly. The two salutation tokens return "" and instead write the chosen
    ''' text back into strFillItem through ByRef, so callers must read the argument, not only the
    ''' return value.
    ''' </summary>
    Public Function getSmartfill(ByRef strFillItem As String) As String
        Dim strResult As String
        Dim tblFills As DataTable
        Dim lngRow As Long
        Dim iLastSal As Short
        Dim iRandom As Short
        Dim iRow As Short
        Dim strNewFill As String

        ' Only the random-salutation case falls through to loop again. If the text it picked is
        ' itself one of the tokens above, that token is resolved on the next pass; any other text
        ' hits Case Else and ends the loop.
        Do
            strResult = ""
            Select Case strFillItem
                Case "[Mr./Mrs. Doe]"
                    Using cmdFill As New SqlCommand("SELECT SALUTATION, LNAME FROM PATIENT WHERE QCODE=@QCODE", cnLocal)
                        cmdFill.Parameters.AddWithValue("@QCODE", If(gloCurrentPatChart, ""))
                        Try
                            Using rdrFill As SqlDataReader = cmdFill.ExecuteReader
                                rdrFill.Read()
                                strResult = rdrFill("SALUTATION").ToString & " " & rdrFill("LNAME").ToString
                                rdrFill.Close()
                            End Using
                        Catch ex As SqlException
                            MsgBox(ex.Message)
                            strResult = ""
                            Return strResult
                        End Try
                    End Using
                    Return strResult

                Case "[John/Jane]"
                    Using cmdFill As New SqlCommand("SELECT FNAME FROM PATIENT WHERE QCODE=@QCODE", cnLocal)
                        cmdFill.Parameters.AddWithValue("@QCODE", If(gloCurrentPatChart, ""))
                        Try
                            Using rdrFill As SqlDataReader = cmdFill.ExecuteReader
                                rdrFill.Read()
                                strResult = rdrFill("FName").ToString
                                rdrFill.Close()
                            End Using
                        Catch ex As SqlException
                            MsgBox(ex.Message)
                            strResult = ""
                            Return strResult
                        End Try
                    End Using
                    Return strResult

                ' Cycles through the Smartfills rows in IDX order, one step per call, remembering
                ' the last IDX used in the patient's LAST_SALUTATION column.
                Case "[ROTATING SALUTATION]"
                    Using cmdFill As New SqlCommand("SELECT LAST_SALUTATION FROM PATIENT WHERE QCODE=@QCODE", cnLocal)
                        cmdFill.Parameters.AddWithValue("@QCODE", If(gloCurrentPatChart, ""))
                        Try
                            Using rdrFill As SqlDataReader = cmdFill.ExecuteReader
                                ' A missing patient row, or a stored value of 0 or blank, is
                                ' treated as "never used" (-1), so the first row in IDX order is
                                ' chosen.
                                If Not rdrFill.Read() OrElse Val(rdrFill("LAST_SALUTATION").ToString) = 0 Then
                                    iLastSal = -1
                                Else
                                    iLastSal = CShort(rdrFill("LAST_SALUTATION").ToString)
                                End If
                                rdrFill.Close()
                            End Using
                        Catch ex As SqlException
                            MsgBox(ex.Message)
                            strResult = ""
                            Return strResult
                        End Try
                    End Using
                    Using cmdFills As New SqlCommand("SELECT * FROM Smartfills WHERE AUTO IS NULL ORDER BY IDX", cnLocal)
                        Try
                            Using rdrFills As SqlDataReader = cmdFills.ExecuteReader
                                tblFills = New DataTable
                                tblFills.Load(rdrFills)
                                rdrFills.Close()
                            End Using
                        Catch ex As SqlException
                            MsgBox(ex.Message)
                            strResult = ""
                            Return strResult
                        End Try
                    End Using
                    ' The scan finds the row matching the last IDX and steps one past it. For IDX
                    ' values 3, 5 and 8 with last = 5, it matches at row 1 and picks row 2 (IDX
                    ' 8). If nothing matches, the For loop ends with lngRow equal to the row
                    ' count, which the next line wraps to 0.
                    For lngRow = 0 To tblFills.Rows.Count - 1
                        If tblFills.Rows(CInt(lngRow))("IDX") = iLastSal Then lngRow = lngRow + 1 : Exit For
                        If iLastSal = -1 Then Exit For
                    Next
                    ' Wraps past the end: when the last used IDX was the final row, lngRow equals
                    ' the row count and is reset to row 0.
                    If lngRow > tblFills.Rows.Count - 1 Then lngRow = 0
                    ' With no salutation rows, the token is cleared instead of indexing an empty
                    ' table.
                    If tblFills.Rows.Count = 0 Then strFillItem = "" : Return strResult
                    strFillItem = tblFills.Rows(CInt(lngRow))("SmartFill").ToString
                    ' Storing the chosen IDX is what makes the next call move on to the following
                    ' row. A failure here is only shown, so the same salutation may come up again
                    ' next time.
                    Using cmdUpdate As New SqlCommand("UPDATE PATIENT SET LAST_SALUTATION=@LastSal WHERE QCODE=@QCODE", cnLocal)
                        Try
                            cmdUpdate.Parameters.AddWithValue("@LastSal", tblFills.Rows(CInt(lngRow))("IDX"))
                            cmdUpdate.Parameters.AddWithValue("@QCODE", If(gloCurrentPatChart, ""))
                            cmdUpdate.ExecuteNonQuery()
                        Catch ex As SqlException
                            MsgBox(ex.Message)
                        End Try
                    End Using
                    Return strResult

                ' Picks a salutation at random, avoiding the one stored as last used. Unlike the
                ' rotating case, it does not write LAST_SALUTATION back.
                Case "[RANDOM SALUTATION]"
                    Using cmdFill As New SqlCommand("SELECT LAST_SALUTATION FROM PATIENT WHERE QCODE=@QCODE", cnLocal)
                        cmdFill.Parameters.AddWithValue("@QCODE", If(gloCurrentPatChart, ""))
                        Try
                            Using rdrFill As SqlDataReader = cmdFill.ExecuteReader
                                If Not rdrFill.Read() OrElse Val(rdrFill("LAST_SALUTATION").ToString) = 0 Then
                                    iLastSal = -1
                                Else
                                    iLastSal = CShort(rdrFill("LAST_SALUTATION"))
                                End If
                                rdrFill.Close()
                            End Using
                        Catch ex As SqlException
                            MsgBox(ex.Message)
                            strResult = ""
                            Return strResult
                        End Try
                    End Using
                    Using cmdFills As New SqlCommand("SELECT * FROM Smartfills WHERE AUTO IS NULL ORDER BY IDX", cnLocal)
                        Try
                            Using rdrFills As SqlDataReader = cmdFills.ExecuteReader
                                tblFills = New DataTable
                                tblFills.Load(rdrFills)
                                rdrFills.Close()
                            End Using
                        Catch ex As SqlException
                            MsgBox(ex.Message)
                            strResult = ""
                            Return strResult
                        End Try
                    End Using
                    strNewFill = ""
                    ' Draws again until it finds a row whose IDX differs from the last one used,
                    ' or the table has a single row. A row whose SmartFill text is empty leaves
                    ' strNewFill empty, so another draw is made.
                    Do While strNewFill = "" And tblFills.Rows.Count > 0
                        ' Rnd returns a value in [0,1), so Int(count * Rnd) lies between 0 and
                        ' count - 1. With 4 rows, Rnd = 0.8 gives row 3.
                        iRandom = CShort(Int(tblFills.Rows.Count * Rnd()))
                        For iRow = 0 To tblFills.Rows.Count - 1
                            If iRow = iRandom Then Exit For
                        Next
                        If tblFills.Rows(iRow)("IDX") <> iLastSal Or tblFills.Rows.Count = 1 Then strNewFill = tblFills.Rows(iRow)("SmartFill").ToString
                    Loop
                    ' Feeding the chosen text back into strFillItem sends it through the Select
                    ' again on the next pass of the outer loop.
                    strFillItem = strNewFill

                Case Else
                    Exit Do
            End Select
        Loop
        strResult = ""
        Return strResult
    End Function

    ''' <summary>
    ''' ZipLookup must have been filled before this is called. The lookup is an exact string match,
    ''' so "12345-6789" will not find an entry keyed "12345". An unknown zip returns "".
    ''' </summary>
    Public Function GetCityStateFromZip(ByVal sZip As String) As String
        If ZipLookup.ContainsKey(sZip) Then
            Return ZipLookup(sZip)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Normalises the values before saving: zip cut to 5 characters, state to 2, city to 30.
    ''' Anything shorter than those minimums (5, 2, 1) is silently skipped, so "1234" or a
    ''' one-letter state never reaches the database.
    ''' </summary>
    Public Sub AddZip(ByVal sZip As String, ByVal sCity As String, ByVal sState As String)
        If sZip.Length > 5 Then sZip = sZip.Substring(0, 5)
        If sZip.Length < 5 Then Exit Sub
        If sState.Length > 2 Then sState = sState.Substring(0, 2)
        If sState.Length < 2 Then Exit Sub
        If sCity.Length > 30 Then sCity = sCity.Substring(0, 30)
        If sCity.Length < 1 Then Exit Sub
        ' The existence check makes the insert add a zip only once; an existing row keeps its city
        ' and state. The ZipLookup dictionary is not updated here.
        Using cmdZip As New SqlCommand("IF NOT EXISTS (SELECT 1 FROM PHX_SHARED.DBO.ZIPS WHERE ZIPCODE=@ZIP) BEGIN INSERT INTO PHX_SHARED.DBO.ZIPS (ZIPCODE, CITY, STATE) VALUES (@ZIP, @CITY, @STATE) END", cnLocal)
            Try
                cmdZip.Parameters.AddWithValue("@ZIP", sZip)
                cmdZip.Parameters.AddWithValue("@CITY", sCity)
                cmdZip.Parameters.AddWithValue("@STATE", sState)
                cmdZip.ExecuteNonQuery()
            Catch ex As SqlException
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Wraps a name in square brackets and doubles any "]", so "a]b" becomes "[a]]b]". A dotted
    ''' name like "dbo.T" becomes one identifier "[dbo.T]", not a schema-qualified name.
    ''' </summary>
    Private Function QuoteSqlName(ByVal sName As String) As String
        Return "[" & sName.Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Rebuilds a table from the script file in the application folder while keeping its rows. The
    ''' old table is renamed aside, the new definition is created, and the columns both share are
    ''' copied across. The result is 0 on success; otherwise it is the stage code at which it
    ''' stopped (250 no definition, 550 aside-name taken, 500/600/750/850/950/1050 for the failing
    ''' step). Errors before the first Try, such as a missing file, are thrown rather than coded.
    ''' </summary>
    Public Function UpdateTable(ByVal strTableName As String) As Integer
        Dim intResult As Integer
        Dim strFieldList As String
        Dim strDataDef As String
        Dim strTableDef As String
        Dim arrStatements() As String
        Dim i As Short
        Dim lngStart As Long
        Dim lngEnd As Long
        Dim iField As Short
        Dim lngConstraint As Long
        Dim lngLastConstraint As Long
        Dim strColumns As String
        Dim strStamp As String
        Dim strOldStamp As String
        ' Year, month and day are appended without padding, so every call on the same day gets the
        ' same aside name. Because the renamed table is never dropped, a second run that day stops
        ' at the 550 check.
        Dim strTempTable As String = strTableName & "_TEMP" & Now.Year & Now.Month & Now.Day

        intResult = 100
        Dim srDef As StreamReader
        srDef = File.OpenText(EndingSlash(My.Application.Info.DirectoryPath) & "TRXDATADEF.dat")
        strDataDef = srDef.ReadToEnd
        srDef.Close()

        intResult = 200
        ' Including the closing bracket in the search text means a table named PATIENT does not
        ' match the header of PATIENT_X.
        lngStart = InStr(strDataDef, "/****** Object:  Table [dbo].[" & strTableName & "]")
        If lngStart > 0 Then
            ' Dropping the first characters of the header before the next search keeps it from
            ' matching this table's own header; the "/" prefix restores the leading slash. The
            ' block then runs up to the next table header, or to the end of the file.
            strTableDef = "/" & strDataDef.Substring(lngStart + 2)
            lngEnd = InStr(strTableDef, "/****** Object:  Table [dbo].[")
            If lngEnd > 0 Then strTableDef = strTableDef.Substring(0, lngEnd - 1)
        Else
            intResult = 250
            Return intResult
        End If

        intResult = 400
        ' Constraint names must be unique across the schema, and the old constraints still exist
        ' on the renamed table. So each constraint's trailing "_suffix" is replaced with a fresh
        ' timestamp before the script runs.
        lngConstraint = InStr(strTableDef, "CONSTRAINT")
        Do While lngConstraint <> 0
            ' Takes the name that follows "CONSTRAINT" up to its closing bracket, then keeps only
            ' the text after its last underscore as the old suffix.
            strOldStamp = strTableDef.Substring(lngConstraint + 10, InStr(strTableDef.Substring(lngConstraint + 11), "]"))
            strOldStamp = strOldStamp.Substring(InStrRev(strOldStamp, "_"))
            ' The stamp joins year, month, day, hour, minute and millisecond, then drops its first
            ' two characters (the century digits). Replace then changes every occurrence of that
            ' old suffix in the definition.
            strStamp = Now.Year & Now.Month & Now.Day & Now.Hour.ToString & Now.Minute.ToString & Now.Millisecond.ToString
            strStamp = Now.Year & Now.Month & Now.Day & Now.Hour.ToString & Now.Minute.ToString & Now.Millisecond.ToString
            strStamp = strStamp.Substring(2)
            strTableDef = strTableDef.Replace("_" & strOldStamp, "_" & strStamp)
            lngLastConstraint = lngConstraint
            ' The next search starts just past the current match. Adding the previous position
            ' back turns the relative result into a position in the whole definition.
            lngConstraint = InStr(strTableDef.Substring(lngLastConstraint + 2), "CONSTRAINT")
            If lngConstraint > 0 Then lngConstraint = lngConstraint + lngLastConstraint
        Loop

        intResult = 500
        ' Stops before renaming anything if the aside name is already taken, so existing data is
        ' never overwritten.
        Using cmdCheck As New SqlCommand("SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @TEMPTABLENAME", cnLocal)
            cmdCheck.Parameters.AddWithValue("@TEMPTABLENAME", strTempTable)
            Try
                Using rdrCheck As SqlDataReader = cmdCheck.ExecuteReader
                    If rdrCheck.HasRows Then
                        intResult = 550
                        rdrCheck.Close()
                        Return intResult
                    End If
                    rdrCheck.Close()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Return intResult
            End Try
        End Using

        intResult = 600
        ' From here on the original table exists only under the aside name. A failure in any later
        ' step leaves it there, with the new table missing or empty.
        Using cmdRename As New SqlCommand("EXEC sp_RENAME @OldTableName , @NewTableName", cnLocal)
            cmdRename.Parameters.AddWithValue("@OldTableName", strTableName)
            cmdRename.Parameters.AddWithValue("@NewTableName", strTempTable)
            Try
                cmdRename.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Return intResult
            End Try
        End Using

        intResult = 700
        ' GO is a batch separator understood by client tools, not by the server, so the script is
        ' split on it and each batch is sent as its own command.
        arrStatements = Split(strTableDef, vbCrLf & "GO")
        For i = 0 To UBound(arrStatements)
            If InStr(arrStatements(i), "******/") > 0 Then arrStatements(i) = arrStatements(i).Substring(InStrRev(arrStatements(i), "/") + 1)
            arrStatements(i) = arrStatements(i).Trim
            If arrStatements(i) <> "" Then
                Using cmdStatement As New SqlCommand(arrStatements(i), cnLocal)
                    Try
                        cmdStatement.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        intResult = 750
                        Return intResult
                    End Try
                End Using
            End If
        Next

        intResult = 800
        strFieldList = "|"
        ' GetName reads the result's column metadata, so the new column names are collected even
        ' when the new table has no rows.
        Using cmdFields As New SqlCommand("SELECT * FROM " & QuoteSqlName(strTableName), cnLocal)
            Try
                Using rdrFields As SqlDataReader = cmdFields.ExecuteReader
                    rdrFields.Read()
                    ' Names are kept between "|" delimiters so that the membership test below
                    ' matches whole names; "|UID|" does not match inside "|UID2|".
                    For iField = 0 To rdrFields.FieldCount - 1
                        strFieldList = strFieldList & rdrFields.GetName(iField).ToString & "|"
                    Next
                    rdrFields.Close()
                End Using
            Catch ex As Exception
                intResult = 850
                MsgBox(ex.Message)
                Return intResult
            End Try
        End Using

        intResult = 900
        strColumns = ""
        Using cmdTemp As New SqlCommand("SELECT * FROM " & QuoteSqlName(strTempTable) & ";", cnLocal)
            Try
                Using rdrTemp As SqlDataReader = cmdTemp.ExecuteReader
                    rdrTemp.Read()
                    For iField = 0 To rdrTemp.FieldCount - 1
                        ' Only columns present in both the old and new tables are copied. Dropped
                        ' columns are lost, and added ones take their defaults or NULL.
                        If InStr(strFieldList, "|" & rdrTemp.GetName(iField).ToString & "|") > 0 Then strColumns = strColumns & QuoteSqlName(rdrTemp.GetName(iField).ToString) & ", "
                    Next
                    rdrTemp.Close()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                intResult = 950
                Return intResult
            End Try
        End Using

        intResult = 1000
        ' Removes the trailing ", ". This expects the two tables to share at least one column,
        ' since Substring fails on an empty list.
        strColumns = strColumns.Substring(0, strColumns.Length - 2)
        ' When a [UID] column is copied it is treated as the identity column: IDENTITY_INSERT is
        ' switched on around the copy so existing UID values are kept instead of renumbered.
        Using cmdCopy As New SqlCommand(If(InStr(strColumns, "[UID]") > 0, "SET IDENTITY_INSERT " & QuoteSqlName(strTableName) & " ON; ", "") & "INSERT INTO " & QuoteSqlName(strTableName) & " (" & strColumns & ") SELECT " & strColumns & " FROM " & QuoteSqlName(strTempTable) & ";" & If(InStr(strColumns, "[UID]") > 0, " SET IDENTITY_INSERT " & QuoteSqlName(strTableName) & " OFF;", ""), cnLocal)
            Try
                cmdCopy.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                intResult = 1050
                Return intResult
            End Try
        End Using

        intResult = 0
        Return intResult
    End Function

    ''' <summary>
    ''' Loads an image file into a fresh bitmap, shrinking it when it exceeds twice the picture box
    ''' size in either direction. It returns the bitmap without placing it in the box, so the caller
    ''' assigns it. It returns Nothing when the file is missing or loading fails.
    ''' </summary>
    Public Function AutoSizeandAutoSaveImage(ByVal ImagePath As String, ByVal picBox As PictureBox, Optional ByVal pSizeMode As PictureBoxSizeMode = PictureBoxSizeMode.CenterImage) As Bitmap
        Try
            picBox.Image = Nothing
            picBox.SizeMode = pSizeMode
            If File.Exists(ImagePath) Then
                Dim bmpSource As Bitmap = Image.FromFile(ImagePath)
                Dim bmpResult As Bitmap
                Dim grResult As Graphics
                Dim dblRatio As Double, dblHeightRatio As Double
                ' The limit is twice the box size. For a 2000×1000 image in a 400×300 box, the
                ' ratios are 2.5 and about 1.67. The larger one, 2.5, is used, giving an 800×400
                ' result that keeps the aspect ratio.
                Dim dblWidthRatio As Double = bmpSource.Width / (picBox.Width * 2)
                dblHeightRatio = bmpSource.Height / (picBox.Height * 2)
                If dblWidthRatio > 1 Or dblHeightRatio > 1 Then
                    If dblWidthRatio > dblHeightRatio Then
                        dblRatio = dblWidthRatio
                    Else
                        dblRatio = dblHeightRatio
                    End If
                    bmpResult = New Bitmap(CInt(bmpSource.Width / dblRatio), CInt(bmpSource.Height / dblRatio))
                    bmpResult.SetResolution(bmpSource.HorizontalResolution, bmpSource.VerticalResolution)
                    grResult = Graphics.FromImage(bmpResult)
                    grResult.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    grResult.DrawImage(bmpSource, New Rectangle(0, 0, CInt(bmpSource.Width / dblRatio), CInt(bmpSource.Height / dblRatio)), 0, 0, bmpSource.Width, bmpSource.Height, GraphicsUnit.Pixel)
                    grResult.Dispose()
                Else
                    ' Images within the limit are still redrawn into a new bitmap of the same
                    ' size, so the result never refers back to the loaded file.
                    bmpResult = New Bitmap(bmpSource.Width, bmpSource.Height)
                    bmpResult.SetResolution(bmpSource.HorizontalResolution, bmpSource.VerticalResolution)
                    grResult = Graphics.FromImage(bmpResult)
                    grResult.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    grResult.DrawImage(bmpSource, New Rectangle(0, 0, bmpSource.Width, bmpSource.Height), 0, 0, bmpSource.Width, bmpSource.Height, GraphicsUnit.Pixel)
                    grResult.Dispose()
                End If
                ' Image.FromFile keeps the file locked until the image is disposed. Disposing the
                ' source here releases the file, while the returned copy stays usable.
                bmpSource.Dispose()
                Return bmpResult
            End If
            Return Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds one INSERT statement per row of the table, one per line, as a script. An empty table
    ''' or any error gives "". With blnRemoveUniqueID, identity columns are left out of both the
    ''' column list and the values, so running the script lets the server assign new ones.
    ''' </summary>
    Public Function CreateSQLInsertScript(ByVal sTableName As String, Optional ByVal blnRemoveUniqueID As Boolean = False) As String
        Dim strColumns As String = ""
        Dim strValues As String = ""
        Dim strInsert As String = ""
        Dim strScript As String = ""
        Dim tblSchema As DataTable
        Dim n As Integer
        Using cmdSelect As New SqlCommand("SELECT * FROM " & QuoteSqlName(sTableName), cnLocal)
            Try
                Using rdrSelect As SqlDataReader = cmdSelect.ExecuteReader
                    If Not rdrSelect.HasRows Then
                        Return ""
                    End If
                    tblSchema = rdrSelect.GetSchemaTable
                    For n = 0 To tblSchema.Rows.Count - 1
                        ' The same identity test is repeated for the values below, which keeps
                        ' columns and values lined up position for position.
                        If Not blnRemoveUniqueID Or Not CBool(tblSchema.Rows(n)("IsIdentity").ToString) Then strColumns = strColumns & "[" & tblSchema.Rows(n)("ColumnName").ToString & "], "
                    Next
                    While rdrSelect.Read
                        strValues = ""
                        For n = 0 To tblSchema.Rows.Count - 1
                            If Not blnRemoveUniqueID Or Not CBool(tblSchema.Rows(n)("IsIdentity").ToString) Then
                                ' NULL is checked before the type, so a NULL in any column is
                                ' written as the bare word NULL whatever the column type.
                                Select Case If(IsDBNull(rdrSelect(n)), "NULL", tblSchema.Rows(n)("DataType").ToString)
                                    Case "NULL"
                                        strValues = strValues & "NULL, "
                                    Case "System.Int16", "System.Single", "System.Int32", "System.Decimal"
                                        strValues = strValues & rdrSelect(n).ToString & ", "
                                    Case "System.String"
                                        ' Single quotes are doubled, so O'Brien becomes
                                        ' 'O''Brien'.
                                        strValues = strValues & "'" & rdrSelect(n).ToString.Replace("'", "''") & "', "
                                    Case "System.DateTime"
                                        ' The ISO-style text with a literal T and milliseconds is
                                        ' read the same way by SQL Server whatever the server's
                                        ' language or date-format settings.
                                        strValues = strValues & "'" & CDate(rdrSelect(n)).ToString("yyyy-MM-ddTHH:mm:ss.fff") & "', "
                                    Case "System.Boolean"
                                        strValues = strValues & If(CBool(rdrSelect(n)), "1", "0") & ", "
                                    Case "System.Byte[]"
                                        ' Binary values become a hex literal, e.g. bytes 0A FF
                                        ' become 0x0AFF. BitConverter puts hyphens between bytes,
                                        ' which are removed.
                                        strValues = strValues & "0x" & BitConverter.ToString(rdrSelect(n)).Replace("-", "") & ", "
                                    Case Else
                                        strValues = strValues & rdrSelect(n).ToString & ", "
                                End Select
                            End If
                        Next
                        ' The column and value lists each drop their trailing ", ".
                        strInsert = "INSERT INTO [" & sTableName & "] (" & strColumns.Substring(0, strColumns.Length - 2) & ") VALUES (" & strValues.Substring(0, strValues.Length - 2) & ");" & vbCrLf
                        strScript &= strInsert
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Return ""
            End Try
        End Using
        Return strScript
    End Function

    ''' <summary>
    ''' Turns an encoded string back into text in three stages: characters to digits, digit triples
    ''' to characters, then a reordering of those characters.
    ''' </summary>
    Public Function HashToPassword(ByVal strHash As String) As String
        Dim i As Short
        Dim strDigits As String = ""
        Dim strChars As String
        Dim strResult As String
        Dim intCode As Integer

        ' Each listed letter stands for one digit; characters outside the table, including real
        ' digits, are copied through unchanged.
        For i = 0 To strHash.Length - 1
            Select Case strHash.Substring(i, 1)
                Case "Q", "n", "h", "Z", "T"
                    strDigits &= "0"
                Case "B", "g", "k", "P", "R"
                    strDigits &= "1"
                Case "F", "e", "l", "p", "r"
                    strDigits &= "2"
                Case "q", "A", "D", "W", "o"
                    strDigits &= "3"
                Case "C", "E", "G", "a", "b"
                    strDigits &= "4"
                Case "c", "J", "K", "w", "y"
                    strDigits &= "5"
                Case "z", "U", "N", "H", "d"
                    strDigits &= "6"
                Case "f", "M", "j", "X", "t"
                    strDigits &= "7"
                Case "I", "L", "O", "x", "v"
                    strDigits &= "8"
                Case "S", "V", "i", "m", "u"
                    strDigits &= "9"
                Case Else
                    strDigits &= strHash.Substring(i, 1)
            End Select
        Next

        strChars = ""
        ' Digits are used three at a time, and any one or two left over at the end are ignored; 8
        ' digits give two triples.
        For i = 0 To strDigits.Length - 3 Step 3
            ' Each triple is read backwards: digits 5, 6, 0 become "065", or 65, which is Chr(65)
            ' = "A". Val reads only the leading digits of the reversed text, and codes of 256 or
            ' more are dropped.
            intCode = CInt(Val(strDigits.Substring(i + 2, 1) & strDigits.Substring(i + 1, 1) & strDigits.Substring(i, 1)))
            If intCode < 256 Then strChars &= Chr(intCode)
        Next

        strResult = ""
        ' The output takes the odd positions in order, then the even positions from last to first.
        ' For "ABCDE" that gives "BD" followed by "ECA", so "BDECA".
        For i = 1 To strChars.Length - 1 Step 2
            strResult &= strChars.Substring(i, 1)
        Next
        For i = strChars.Length - 1 To 0 Step -1
            If i Mod 2 = 0 Then strResult &= strChars.Substring(i, 1)
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Encrypts the ASCII bytes of input and returns Base64. Characters outside ASCII become "?"
    ''' before encryption. Any exception is swallowed and gives "". ECB mode with no IV means equal
    ''' inputs and passphrases always give equal output, which ValidateSiteSerial relies on.
    ''' </summary>
    Public Function AES_Encrypt(input As String, pass As String) As String
        Dim AES As New RijndaelManaged
        Dim Hash_AES As New MD5CryptoServiceProvider
        Dim encrypted As String = ""
        Try
            ' The 32-byte key is built from the 16-byte MD5 digest of the passphrase. The second
            ' copy starts at index 15, so bytes 0–14 hold digest bytes 0–14, bytes 15–30 hold the
            ' whole digest, and byte 31 stays 0. AES_Decrypt builds its key the same way and must
            ' keep doing so to read what this writes.
            Dim hash(31) As Byte
            Dim temp() As Byte = Hash_AES.ComputeHash(ASCIIEncoding.ASCII.GetBytes(pass))
            Array.Copy(temp, 0, hash, 0, 16)
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            ' RijndaelManaged defaults to a 128-bit block with PKCS7 padding, so the output length
            ' is the input length rounded up to the next 16 bytes.
            AES.Mode = CipherMode.ECB
            Dim DESEncrypter As ICryptoTransform = AES.CreateEncryptor
            Dim Buffer As Byte() = ASCIIEncoding.ASCII.GetBytes(input)
            encrypted = Convert.ToBase64String(DESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
        Catch ex As Exception
        End Try
        Return encrypted
    End Function
    ''' <summary>
    ''' Reverses AES_Encrypt with the same key derivation and mode. Invalid Base64, a wrong
    ''' passphrase that breaks the padding, or any other error leaves the result as "".
    ''' </summary>
    Public Function AES_Decrypt(input As String, pass As String) As String
        Dim AES As New RijndaelManaged
        Dim Hash_AES As New MD5CryptoServiceProvider
        Dim decrypted As String = ""
        Try
            Dim hash(31) As Byte
            Dim temp() As Byte = Hash_AES.ComputeHash(ASCIIEncoding.ASCII.GetBytes(pass))
            Array.Copy(temp, 0, hash, 0, 16)
            Array.Copy(temp, 0, hash, 15, 16)
            AES.Key = hash
            AES.Mode = CipherMode.ECB
            Dim DESDecrypter As ICryptoTransform = AES.CreateDecryptor
            Dim Buffer As Byte() = Convert.FromBase64String(input)
            decrypted = ASCIIEncoding.ASCII.GetString(DESDecrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
        Catch ex As Exception
        End Try
        Return decrypted
    End Function


    ''' <summary>
    ''' Writes one audit row stamped with the local clock and machine name. With sDBName, the row
    ''' goes to that database's AUDIT_TRAIL (its name bracketed with "]" doubled); otherwise it goes
    ''' to the current database of cnLocal. A failed insert is only shown, and the caller carries
    ''' on.
    ''' </summary>
    Public Sub AuditTrail(ByVal sLocation As String, ByVal sAction As String, ByVal sTable As String, ByVal iRecordID As Integer, ByVal sDescription As String, Optional ByVal sNote As String = "", Optional ByVal sDBName As String = "", Optional ByVal sUserName As String = "")
        Dim strSQL As String
        Dim strUser As String
        ' With no explicit user name, the current text of frmMain2.lblCurrentUser is recorded, so
        ' that label must be set before auditing.
        If sUserName = "" Then
            strUser = frmMain2.lblCurrentUser.Text
        Else
            strUser = sUserName
        End If
        If Not sDBName = "" Then strSQL = "INSERT INTO [" & sDBName.Replace("]", "]]") & "].DBO.[AUDIT_TRAIL] ([USER_CODE],[CPU_NAME],[TIMESTAMP],[LOCATION],[ACTION],[TABLE_NAME],[RECORD_ID],[DESCRIPTION], [NOTE]) VALUES (@USER_CODE,@CPU_NAME, @TIMESTAMP,@LOCATION,@ACTION,@TABLE_NAME,@RECORD_ID,@DESCRIPTION, @NOTE)"
        If sDBName = "" Then strSQL = "INSERT INTO [AUDIT_TRAIL] ([USER_CODE],[CPU_NAME],[TIMESTAMP],[LOCATION],[ACTION],[TABLE_NAME],[RECORD_ID],[DESCRIPTION], [NOTE]) VALUES (@USER_CODE,@CPU_NAME, @TIMESTAMP,@LOCATION,@ACTION,@TABLE_NAME,@RECORD_ID,@DESCRIPTION, @NOTE)"

        Using cmdAudit As New SqlCommand(strSQL, cnLocal)
            cmdAudit.Parameters.AddWithValue("@USER_CODE", strUser)
            ' The machine name is cut to 50 characters.
            If My.Computer.Name.Length > 50 Then
                cmdAudit.Parameters.AddWithValue("@CPU_NAME", My.Computer.Name.Substring(0, 50))
            Else
                cmdAudit.Parameters.AddWithValue("@CPU_NAME", My.Computer.Name)
            End If
            cmdAudit.Parameters.AddWithValue("@TIMESTAMP", Now)
            cmdAudit.Parameters.AddWithValue("@LOCATION", sLocation)
            cmdAudit.Parameters.AddWithValue("@ACTION", sAction)
            cmdAudit.Parameters.AddWithValue("@TABLE_NAME", sTable)
            cmdAudit.Parameters.AddWithValue("@RECORD_ID", iRecordID)
            cmdAudit.Parameters.AddWithValue("@DESCRIPTION", sDescription)
            cmdAudit.Parameters.AddWithValue("@NOTE", sNote)
            Try
                cmdAudit.ExecuteNonQuery()
            Catch ex As System.Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
    End Sub

    Public gloLookupSQL As String = ""
    Public gloLookupReturnColumn As String = ""
    Public gloRptFilename As String = ""
    ''' <summary>
    ''' An 11 by 1 string array; the first index runs 0–10.
    ''' </summary>
    Public gloExerciseArray(10, 0) As String
    Public blnCloudMode As Boolean = False
    Public iCurrentPTID As Integer = -1

    ''' <summary>
    ''' Returns the diagnosis codes of a case that are in force on the given date. A code counts
    ''' when its onset is on or before the date and its expiration on or after it, with NULL
    ''' counting as open-ended. Codes come in SORT_ORDER. An error returns whatever was read before
    ''' it.
    ''' </summary>
    Public Function LoadDxCodes(ByVal dtpDOS As Date, ByVal iCaseUID As Integer, Optional ByVal blnCodesOnly As Boolean = False) As List(Of String)
        Dim strSQL As String = "SELECT CASE_DX.CODE, DIAGNOSIS.DESCRIPTION FROM CASE_DX LEFT OUTER JOIN DIAGNOSIS ON CASE_DX.CODE = DIAGNOSIS.QCODE"
        strSQL &= " WHERE (CASE_DX.EXPIRATION >= @EXPIRATION OR CASE_DX.EXPIRATION IS NULL) AND (CASE_DX.ONSET <= @ONSET OR CASE_DX.ONSET IS NULL) AND CASEID = @CASEID ORDER BY SORT_ORDER"
        Dim lstCodes As New List(Of String)
        ' IsDate is always true for a Date argument, so in practice only the case test (iCaseUID
        ' of 0 or more) decides whether the query runs.
        If IsDate(dtpDOS) And iCaseUID > -1 Then
            Using cmdDx As New SqlCommand(strSQL, cnLocal)
                cmdDx.Parameters.AddWithValue("@EXPIRATION", dtpDOS)
                cmdDx.Parameters.AddWithValue("@ONSET", dtpDOS)
                cmdDx.Parameters.AddWithValue("@CASEID", iCaseUID)
                Try
                    Using rdrDx As SqlDataReader = cmdDx.ExecuteReader
                        While rdrDx.Read
                            If blnCodesOnly Then
                                lstCodes.Add(rdrDx(0).ToString.Trim)
                            Else
                                ' Without blnCodesOnly, each entry is the code and description
                                ' joined by a double-quote character, e.g. A1"Desc, so callers
                                ' split on that character.
                                lstCodes.Add(rdrDx(0).ToString.Trim & """" & rdrDx(1).ToString.Trim)
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Return lstCodes
                End Try
            End Using
        End If
        Return lstCodes
    End Function

    ''' <summary>
    ''' Keeps digits only, then formats 10 digits as (XXX)XXX-XXXX. With 11 digits the first is
    ''' dropped: "1-555-123-4567" gives 15551234567 and then (555)123-4567. Any other length comes
    ''' back as bare digits.
    ''' </summary>
    Public Function PhoneFormat(ByVal sInput As String) As String
        sInput = RemoveNonNumeric(sInput)
        If sInput.Length = 11 Then
            Return "(" & sInput.Substring(1, 3) & ")" & sInput.Substring(4, 3) & "-" & sInput.Substring(7)
        ElseIf sInput.Length = 10 Then
            Return "(" & sInput.Substring(0, 3) & ")" & sInput.Substring(3, 3) & "-" & sInput.Substring(6)
        Else
            Return sInput
        End If
    End Function

    ''' <summary>
    ''' Keeps digits only and inserts a hyphen after the fifth once there are six or more:
    ''' "123456789" gives "12345-6789" and "1234567" gives "12345-67". Shorter input is returned as
    ''' bare digits.
    ''' </summary>
    Public Function ZipFormat(ByVal sInput As String) As String
        sInput = RemoveNonNumeric(sInput)
        If sInput.Length < 6 Then
            Return sInput
        Else
            Return sInput.Substring(0, 5) & "-" & sInput.Substring(5)
        End If
    End Function

    ''' <summary>
    ''' Keeps only characters with codes 48–57 (0–9), in order. The upper-casing has no effect on
    ''' which characters survive. The result is a String even though the declared type is Object.
    ''' </summary>
    Public Function RemoveNonNumeric(ByVal strInput As String) As Object
        Dim strChar As String = ""
        Dim strResult As String = ""
        strInput = UCase(strInput)
        For i = 1 To Len(strInput)
            strChar = Mid(strInput, i, 1)
            If Asc(strChar) > 47 And Asc(strChar) < 58 Then strResult &= strChar
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Matches by form Name, not by instance, so it returns True when any open form has the same
    ''' Name as frm, including a different instance of the same form.
    ''' </summary>
    Public Function FormIsLoaded(ByVal frm As Form) As Boolean
        Dim colForms As New FormCollection
        colForms = Application.OpenForms
        Dim intCount As Integer = 0
        For Each frmOpen As Form In colForms
            If frmOpen.Name = frm.Name Then intCount += 1
        Next
        Return IIf(intCount > 0, True, False)
    End Function

    ''' <summary>
    ''' Shows, in one message box, the warnings from a patient's five warning slots (W1–W5) that are
    ''' flagged for the given screen letter: A, B, N or P. Messages appear in slot order, one per
    ''' line. Nothing is shown when no flag is set or the letter is anything else.
    ''' </summary>
    Public Sub CheckForPatientWarnings(ByVal iPTID As Integer, ByVal sAction As String)
        Dim strSQL As String = ""
        Dim strWarnings As String = ""
        strSQL = "SELECT PATIENT.UID, WARNING1.MESSAGE AS MESSAGE1, WARNING2.MESSAGE AS MESSAGE2, WARNING3.MESSAGE AS MESSAGE3, WARNING4.MESSAGE AS MESSAGE4, WARNING5.MESSAGE AS MESSAGE5, WARNING1.DISPLAY_ON_PATIENT AS P1, WARNING1.DISPLAY_ON_NOTE AS N1, WARNING1.DISPLAY_ON_BILL AS B1, WARNING1.DISPLAY_ON_APPT AS A1, WARNING2.DISPLAY_ON_PATIENT AS P2, "
        strSQL &= "WARNING2.DISPLAY_ON_NOTE AS N2, WARNING2.DISPLAY_ON_BILL AS B2, WARNING2.DISPLAY_ON_APPT AS A2, WARNING3.DISPLAY_ON_PATIENT AS P3, WARNING3.DISPLAY_ON_NOTE AS N3, WARNING3.DISPLAY_ON_BILL AS B3, WARNING3.DISPLAY_ON_APPT AS A3, WARNING4.DISPLAY_ON_PATIENT AS P4, WARNING4.DISPLAY_ON_NOTE AS N4, WARNING4.DISPLAY_ON_BILL AS B4, "
        strSQL &= "WARNING4.DISPLAY_ON_APPT AS A4, WARNING5.DISPLAY_ON_PATIENT AS P5, WARNING5.DISPLAY_ON_NOTE AS N5, WARNING5.DISPLAY_ON_BILL AS B5, WARNING5.DISPLAY_ON_APPT AS A5 FROM PATIENT LEFT OUTER JOIN PKWARNINGS AS WARNING5 ON PATIENT.W5 = WARNING5.UID LEFT OUTER JOIN PKWARNINGS AS WARNING4 ON PATIENT.W4 = WARNING4.UID LEFT OUTER JOIN PKWARNINGS AS WARNING3 ON PATIENT.W3 = WARNING3.UID LEFT OUTER JOIN PKWARNINGS AS WARNING2 ON PATIENT.W2 = WARNING2.UID LEFT OUTER JOIN PKWARNINGS AS WARNING1 ON PATIENT.W1 = WARNING1.UID "
        strSQL &= " WHERE PATIENT.UID=@UID"
        Using cmdWarnings As New SqlCommand(strSQL, cnLocal)
            cmdWarnings.Parameters.AddWithValue("@UID", iPTID)
            Try
                Using rdrWarnings As SqlDataReader = cmdWarnings.ExecuteReader
                    While rdrWarnings.Read
                        ' The letter picks which set of display columns is read (A1–A5, B1–B5,
                        ' N1–N5 or P1–P5). An empty slot returns NULL flags, which fail IsNumeric
                        ' and are skipped.
                        Select Case sAction
                            Case "A"
                                If IsNumeric(rdrWarnings("A1")) Then
                                    If rdrWarnings("A1") = 1 Then strWarnings = rdrWarnings("Message1").ToString
                                End If
                                If IsNumeric(rdrWarnings("A2")) Then
                                    If rdrWarnings("A2") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message2").ToString Else strWarnings = rdrWarnings("Message2").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("A3")) Then
                                    If rdrWarnings("A3") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message3").ToString Else strWarnings = rdrWarnings("Message3").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("A4")) Then
                                    If rdrWarnings("A4") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message4").ToString Else strWarnings = rdrWarnings("Message4").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("A5")) Then
                                    If rdrWarnings("A5") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message5").ToString Else strWarnings = rdrWarnings("Message5").ToString
                                    End If
                                End If
                            Case "B"
                                If IsNumeric(rdrWarnings("B1")) Then
                                    If rdrWarnings("B1") = 1 Then strWarnings = rdrWarnings("Message1").ToString
                                End If
                                If IsNumeric(rdrWarnings("B2")) Then
                                    If rdrWarnings("B2") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message2").ToString Else strWarnings = rdrWarnings("Message2").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("B3")) Then
                                    If rdrWarnings("B3") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message3").ToString Else strWarnings = rdrWarnings("Message3").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("B4")) Then
                                    If rdrWarnings("B4") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message4").ToString Else strWarnings = rdrWarnings("Message4").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("B5")) Then
                                    If rdrWarnings("B5") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message5").ToString Else strWarnings = rdrWarnings("Message5").ToString
                                    End If
                                End If
                            Case "N"
                                If IsNumeric(rdrWarnings("N1")) Then
                                    If rdrWarnings("N1") = 1 Then strWarnings = rdrWarnings("Message1").ToString
                                End If
                                If IsNumeric(rdrWarnings("N2")) Then
                                    If rdrWarnings("N2") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message2").ToString Else strWarnings = rdrWarnings("Message2").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("N3")) Then
                                    If rdrWarnings("N3") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message3").ToString Else strWarnings = rdrWarnings("Message3").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("N4")) Then
                                    If rdrWarnings("N4") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message4").ToString Else strWarnings = rdrWarnings("Message4").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("N5")) Then
                                    If rdrWarnings("N5") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message5").ToString Else strWarnings = rdrWarnings("Message5").ToString
                                    End If
                                End If
                            Case "P"
                                If IsNumeric(rdrWarnings("P1")) Then
                                    If rdrWarnings("P1") = 1 Then strWarnings = rdrWarnings("Message1").ToString
                                End If
                                If IsNumeric(rdrWarnings("P2")) Then
                                    If rdrWarnings("P2") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message2").ToString Else strWarnings = rdrWarnings("Message2").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("P3")) Then
                                    If rdrWarnings("P3") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message3").ToString Else strWarnings = rdrWarnings("Message3").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("P4")) Then
                                    If rdrWarnings("P4") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message4").ToString Else strWarnings = rdrWarnings("Message4").ToString
                                    End If
                                End If
                                If IsNumeric(rdrWarnings("P5")) Then
                                    If rdrWarnings("P5") = 1 Then
                                        If strWarnings <> "" Then strWarnings = strWarnings & vbCrLf & rdrWarnings("Message5").ToString Else strWarnings = rdrWarnings("Message5").ToString
                                    End If
                                End If
                        End Select
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        ' Any error has already exited the method, so a warning box appears only after a
        ' successful read.
        If strWarnings <> "" Then MsgBox(strWarnings, MsgBoxStyle.OkOnly, "Patient Warning!")
    End Sub

    ''' <summary>
    ''' Builds a new chart code from the rule lines stored in PREFERENCES.AUTO_CHART and the
    ''' patient's details. If the code is already used it picks another number, and it may store a
    ''' new highest chart number. The result is upper-cased.
    ''' </summary>
    Public Function AutoChart(ByVal sFirstName As String, ByVal sLastName As String, ByVal sDOB As String, ByVal sAddress As String) As String
        Dim intHighestChart As Integer
        Dim strAutoChart As String = ""
        Dim objCount As Object
        Dim intAdd As Integer, intDigits As Integer
        Dim strDigits As String
        Dim strNumbers As String = ""
        Dim o As Integer
        Dim strLine As String
        Dim intNewHighest As Integer = -1
        Dim strPrefix As String = ""
        Dim strSuffix As String = ""
        Dim strNumber As String = ""
        Dim arrLines() As String, arrParts() As String
        Dim lstCharts As List(Of String)
        Dim intLen As Integer

        ' If several preference rows exist, the last one read wins. A non-numeric HIGHEST_CHART
        ' defaults to 1000; with no row at all the rules are empty and the highest number stays 0.
        Using cmdPrefs As New SqlCommand("SELECT [AUTO_CHART],[HIGHEST_CHART] FROM [PREFERENCES]", cnLocal)
            Try
                Using rdrPrefs As SqlDataReader = cmdPrefs.ExecuteReader
                    While rdrPrefs.Read
                        strAutoChart = rdrPrefs(0).ToString
                        If IsNumeric(rdrPrefs(1)) Then intHighestChart = rdrPrefs(1) Else intHighestChart = 1000
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' Rules are separated by carriage returns, and line feeds are removed. The loop stops one
        ' short of the last element, so every rule line, including the final one, must end with a
        ' line break to be used.
        arrLines = strAutoChart.Split(vbCr)
        If UBound(arrLines) > -1 Then
            For o = 0 To UBound(arrLines) - 1
                strLine = arrLines(o).Replace(vbLf, "")
                arrParts = strLine.Split("|")
                ' Each rule line is "Type|value|field". Text from rules before the first number
                ' rule goes into the prefix; text from rules after it goes into the suffix. So
                ' "First|3|Last Name" for Smith adds "Smi" ahead of the number.
                Select Case arrParts(0).ToString
                    Case "First"
                        If IsNumeric(arrParts(1)) Then
                            objCount = arrParts(1)
                            Select Case Convert.ToString(arrParts(2))
                                Case "Last Name"
                                    If sLastName.Length > objCount Then
                                        If strNumber = "" Then strPrefix &= sLastName.Substring(0, objCount) Else strSuffix &= sLastName.Substring(0, objCount)
                                    Else
                                        If strNumber = "" Then strPrefix &= sLastName Else strSuffix &= sLastName
                                    End If
                                Case "First Name"
                                    If sFirstName.Length > objCount Then
                                        If strNumber = "" Then strPrefix &= sFirstName.Substring(0, objCount) Else strSuffix &= sFirstName.Substring(0, objCount)
                                    Else
                                        If strNumber = "" Then strPrefix &= sFirstName Else strSuffix &= sFirstName
                                    End If
                                Case "Address #s"
                                    strNumbers = ReturnNumbersOnly(sAddress)
                                    If strNumbers.Length > objCount Then
                                        If strNumber = "" Then strPrefix &= strNumbers.Substring(0, objCount) Else strSuffix &= strNumbers.Substring(0, objCount)
                                    Else
                                        If strNumber = "" Then strPrefix &= strNumbers Else strSuffix &= strNumbers
                                    End If
                                Case "Date of Birth"
                                    If sDOB.Length > objCount Then
                                        If strNumber = "" Then strPrefix &= sDOB.Substring(0, objCount) Else strSuffix &= sDOB.Substring(0, objCount)
                                    Else
                                        If strNumber = "" Then strPrefix &= sDOB Else strSuffix &= sDOB
                                    End If
                            End Select
                        Else
                            ' A First or Last rule with a non-numeric count stops the whole build
                            ' and returns "".
                            Return ""
                        End If
                    ' Takes the trailing characters instead, e.g. "Last|2|Address #s" with address
                    ' "1234 Main" keeps the digits 1234 and adds "34". A value shorter than the
                    ' count is used whole.
                    Case "Last"
                        If IsNumeric(arrParts(1)) Then
                            objCount = arrParts(1)
                            Select Case Convert.ToString(arrParts(2))
                                Case "Last Name"
                                    If sLastName.Length > objCount Then
                                        If strNumber = "" Then strPrefix &= sLastName.Substring(sLastName.Length - objCount) Else strSuffix &= sLastName.Substring(sLastName.Length - objCount)
                                    Else
                                        If strNumber = "" Then strPrefix &= sLastName Else strSuffix &= sLastName
                                    End If
                                Case "First Name"
                                    If sFirstName.Length > objCount Then
                                        If strNumber = "" Then strPrefix &= sFirstName.Substring(sFirstName.Length - objCount) Else strSuffix &= sFirstName.Substring(sFirstName.Length - objCount)
                                    Else
                                        If strNumber = "" Then strPrefix &= sFirstName Else strSuffix &= sFirstName
                                    End If
                                Case "Address #s"
                                    strNumbers = ReturnNumbersOnly(sAddress)
                                    If strNumbers.Length > objCount Then
                                        If strNumber = "" Then strPrefix &= strNumbers.Substring(strNumbers.Length - objCount) Else strSuffix &= strNumbers.Substring(strNumbers.Length - objCount)
                                    Else
                                        If strNumber = "" Then strPrefix &= strNumbers Else strSuffix &= strNumbers
                                    End If
                                Case "Date of Birth"
                                    If sDOB.Length > objCount Then
                                        If strNumber = "" Then strPrefix &= sDOB.Substring(sDOB.Length - objCount) Else strSuffix &= sDOB.Substring(sDOB.Length - objCount)
                                    Else
                                        If strNumber = "" Then strPrefix &= sDOB Else strSuffix &= sDOB
                                    End If
                            End Select
                        Else
                            Return ""
                        End If
                    Case "Specific Text"
                        If strNumber = "" Then strPrefix &= Convert.ToString(arrParts(1)) Else strSuffix &= Convert.ToString(arrParts(1))
                    ' Number rules append to strNumber. Once it is non-empty, all later text rules
                    ' go to the suffix.
                    Case "Next # in this Combination +"
                        If IsNumeric(arrParts(1)) Then strNumber &= arrParts(1) Else strNumber &= "1"
                    ' Unlike the 3-, 4- and 5-digit variants, this rule does not set
                    ' intNewHighest, so the stored highest number is not changed by it.
                    Case "Highest Chart Number +"
                        If IsNumeric(arrParts(1)) Then
                            intAdd = intHighestChart
                            strNumber &= CStr(intAdd + CInt(arrParts(1)))
                        Else
                            strNumber &= CStr(intHighestChart)
                        End If
                    Case "3 digits in this Combo +"
                        If IsNumeric(arrParts(1)) Then strNumber &= arrParts(1).ToString.PadLeft(3, "0"c) Else strNumber &= "000"
                    Case "4 digits in this Combo +"
                        If IsNumeric(arrParts(1)) Then strNumber &= arrParts(1).ToString.PadLeft(4, "0"c) Else strNumber &= "0000"
                    ' Takes the last three digits of the highest number, adds the increment and
                    ' pads to three digits, and remembers the sum to store later. With highest
                    ' 1234 and "+1", the digits are 234, the number is 235, and 235 is what gets
                    ' saved.
                    Case "3 digit Highest Chart Number +"
                        If CStr(intHighestChart).Length > 3 Then strDigits = CStr(intHighestChart).Substring(CStr(intHighestChart).Length - 3) Else strDigits = CStr(intHighestChart)
                        If IsNumeric(arrParts(1)) Then
                            intAdd = CInt(arrParts(1))
                            intDigits = CInt(strDigits)
                            strNumber &= CStr(intAdd + intDigits).PadLeft(3, "0"c)
                            intNewHighest = intAdd + intDigits
                        Else
                            strNumber &= strDigits.PadLeft(3, "0"c)
                        End If
                    Case "4 digit Highest Chart Number +"
                        ' Same as the 3-digit rule with four digits. With highest 12345 and "+1",
                        ' the digits are 2345, giving 2346, and 2346 becomes the stored highest
                        ' number.
                        If CStr(intHighestChart).Length > 4 Then strDigits = CStr(intHighestChart).Substring(CStr(intHighestChart).Length - 4) Else strDigits = CStr(intHighestChart)
                        If IsNumeric(arrParts(1)) Then
                            intAdd = CInt(arrParts(1))
                            intDigits = CInt(strDigits)
                            intNewHighest = intAdd + intDigits
                            strNumber &= CStr(intAdd + intDigits).PadLeft(4, "0"c)
                        Else
                            strNumber &= strDigits.PadLeft(4, "0"c)
                        End If
                    Case "5 digit Highest Chart Number +"
                        If CStr(intHighestChart).Length > 5 Then strDigits = CStr(intHighestChart).Substring(CStr(intHighestChart).Length - 5) Else strDigits = CStr(intHighestChart)
                        If IsNumeric(arrParts(1)) Then
                            intAdd = CInt(arrParts(1))
                            intDigits = CInt(strDigits)
                            intNewHighest = intAdd + intDigits
                            strNumber &= CStr(intAdd + intDigits).PadLeft(5, "0"c)
                        Else
                            strNumber &= strDigits.PadLeft(5, "0"c)
                        End If
                End Select
            Next
        End If

        lstCharts = New List(Of String)
        ' Fetches every existing chart with the same prefix and suffix, so the collision check
        ' below runs in memory.
        Using cmdCharts As New SqlCommand("SELECT QCODE from PATIENT WHERE QCODE LIKE @QCODE", cnLocal)
            cmdCharts.Parameters.AddWithValue("@QCODE", strPrefix & "%" & strSuffix)
            Try
                Using rdrCharts As SqlDataReader = cmdCharts.ExecuteReader
                    While rdrCharts.Read
                        lstCharts.Add(rdrCharts(0).ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        intLen = strNumber.Length
        ' The first pass tests the number the rules produced. If it is taken, the fallback numbers
        ' run from 0 upward, padded to the same width. For SMI1001 already taken, the next
        ' candidates are SMI0000, then SMI0001, and so on. The comparison ignores case, matching
        ' the upper-cased result.
        For intTry As Integer = 0 To 99999
            If Not lstCharts.Contains(strPrefix & strNumber & strSuffix, StringComparer.OrdinalIgnoreCase) Then Exit For
            strNumber = CStr(intTry).PadLeft(intLen, "0"c)
        Next

        ' Saves the value computed by a 3-, 4- or 5-digit rule, even when the collision loop
        ' replaced the number actually used.
        If intNewHighest > -1 Then
            Using cmdUpdate As New SqlCommand("UPDATE PREFERENCES SET [HIGHEST_CHART] = " & CStr(intNewHighest), cnLocal)
                Try
                    cmdUpdate.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
        End If
        Return (strPrefix & strNumber & strSuffix).ToUpper
    End Function

    ''' <summary>
    ''' Keeps only the characters 0–9, in their original order.
    ''' </summary>
    Private Function ReturnNumbersOnly(ByVal sInput As String) As String
        Dim x As Integer
        Dim strResult As String = ""
        Dim strLegal As String = "01234567890"
        For x = 0 To sInput.Length - 1
            If strLegal.Contains(sInput.Substring(x, 1)) Then strResult &= sInput.Substring(x, 1)
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Returns True as soon as one unexpired warning for the patient applies to the given screen
    ''' letter. Case 0 and -1 warnings always apply, along with those for the given case. An error
    ''' is shown and gives False.
    ''' </summary>
    Public Function CheckWarnings(ByVal iPTUID As Integer, ByVal sCallingScreen As String, Optional ByVal iCaseUID As Integer = -1) As Boolean
        Dim intCount As Integer = 0
        ' The case number is placed directly into the IN list, so the default of -1 gives
        ' IN(0,-1,-1). A NULL EXPIRES, or one on or after the server's current time, counts as
        ' active.
        Dim strSQL As String = "SELECT PKWARNINGS.WARNING_TYPE, WARNING_COUNTS.DOC_COUNT, WARNING_COUNTS.NOTE_COUNT FROM PATIENT_WARNINGS INNER JOIN PKWARNINGS ON PATIENT_WARNINGS.WARNING_UID = PKWARNINGS.UID INNER JOIN WARNING_COUNTS ON PATIENT_WARNINGS.PTID = WARNING_COUNTS.UID WHERE (EXPIRES IS NULL OR EXPIRES >= GETDATE()) AND PATIENT_WARNINGS.PTID = @PTID AND PATIENT_WARNINGS.CASE_UID IN(0,-1," & iCaseUID & ")"
        Select Case sCallingScreen
            Case "A"
                strSQL &= " AND (DISPLAY_ON_APPT=1)"
            Case "B"
                strSQL &= " AND (DISPLAY_ON_BILL=1)"
            Case "N"
                strSQL &= " AND (DISPLAY_ON_NOTE=1)"
            Case Else
                strSQL &= " AND (DISPLAY_ON_PATIENT=1)"
        End Select
        Using cmdWarnings As New SqlCommand(strSQL, cnLocal)
            cmdWarnings.Parameters.AddWithValue("@PTID", iPTUID)
            If iCaseUID > 0 Then
                cmdWarnings.Parameters.AddWithValue("@CASEID", iCaseUID)
            Else
                cmdWarnings.Parameters.AddWithValue("@CASEID", -1)
            End If
            Try
                Using rdrWarnings As SqlDataReader = cmdWarnings.ExecuteReader
                    While rdrWarnings.Read
                        ' Type 0 always counts, type 1 only when the patient's NOTE_COUNT is above
                        ' 0, and type 2 only when DOC_COUNT is above 0. Any other type is ignored.
                        Select Case rdrWarnings("WARNING_TYPE")
                            Case 0
                                intCount += 1
                            Case 1
                                If rdrWarnings("NOTE_COUNT") > 0 Then intCount += 1
                            Case 2
                                If rdrWarnings("DOC_COUNT") > 0 Then intCount += 1
                        End Select
                        If intCount > 0 Then Exit While
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        If intCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Adds extra conditions to a SELECT statement. sWhereParts is a "|"-separated list in which
    ''' each part begins with its connector, e.g. "AND X=1". A part naming a [table].[column] is
    ''' placed inside the subquery that reads that table when one is found; all other parts go on
    ''' the main WHERE.
    ''' </summary>
    Public Function InsertWhereClause(ByVal sMainSQL As String, Optional ByVal sWhereParts As String = "") As String
        Dim strMain As String = ""
        Dim strWhere As String = ""
        Dim strEnd As String = ""
        Dim arrParts() As String = sWhereParts.Split("|")
        Dim g As Integer
        Dim strTable As String = ""
        Dim intFrom As Integer
        Dim intEnd As Integer = -1
        Dim strFrom As String = ""
        ' The whole statement is upper-cased, including any quoted literals, and semicolons are
        ' removed. The parts keep their own case.
        sMainSQL = sMainSQL.ToUpper.Replace(";", "")
        ' The tail is split off at the last GROUP BY if there is one, else at the last HAVING,
        ' else at the last ORDER BY. The WHERE is then found in what remains.
        If sMainSQL.Contains("GROUP BY ") Then
            strEnd = sMainSQL.Substring(sMainSQL.LastIndexOf("GROUP BY "))
            strMain = sMainSQL.Substring(0, sMainSQL.LastIndexOf("GROUP BY "))
        ElseIf sMainSQL.Contains("HAVING ") Then
            strEnd = sMainSQL.Substring(sMainSQL.LastIndexOf("HAVING "))
            strMain = sMainSQL.Substring(0, sMainSQL.LastIndexOf("HAVING "))
        ElseIf sMainSQL.Contains("ORDER BY ") Then
            strEnd = sMainSQL.Substring(sMainSQL.LastIndexOf("ORDER BY "))
            strMain = sMainSQL.Substring(0, sMainSQL.LastIndexOf("ORDER BY "))
        Else
            strMain = sMainSQL
            strEnd = ""
        End If
        ' The last "WHERE " in the remaining text starts strWhere. For a statement with a subquery
        ' in its WHERE, this can be the subquery's own WHERE.
        If strMain.Contains("WHERE ") Then
            strWhere = strMain.Substring(strMain.LastIndexOf("WHERE "))
            strMain = strMain.Substring(0, strMain.LastIndexOf("WHERE "))
        End If
        For g = 0 To UBound(arrParts)
            If arrParts(g).ToString.Trim.Length > 0 Then
                ' Only a WHERE that contains a subquery (" FROM ") is searched for a matching
                ' table; otherwise the part is simply appended.
                If arrParts(g).Contains("].[") And strWhere.Contains(" FROM ") Then
                    strTable = arrParts(g).Substring(0, arrParts(g).IndexOf("].[")) & "]"
                    strTable = strTable.Substring(strTable.LastIndexOf("[")).ToUpper
                    intFrom = strWhere.IndexOf(" FROM ")
                    Do While intFrom > -1
                        strFrom = strWhere.Substring(intFrom)
                        ' Substring(5) skips " FROM" so GetTableName sees the table name first.
                        ' The condition is inserted just before the bracket that closes that
                        ' subquery.
                        If GetTableName(strFrom.Substring(5)) = strTable Then
                            intEnd = GetEndOfStatement(strFrom)
                            If strFrom.Substring(0, intEnd).Contains(" WHERE ") Then
                                strWhere = strWhere.Insert(intFrom + intEnd, " " & arrParts(g))
                            Else
                                ' A subquery with no WHERE of its own gets one, and Substring(5)
                                ' drops the part's leading connector, such as " AND ".
                                strWhere = strWhere.Insert(intFrom + intEnd, " WHERE " & arrParts(g).Substring(5))
                            End If
                            arrParts(g) = ""
                            Exit Do
                        End If
                        ' Moves to the next " FROM " after the current one, or gives up when there
                        ' is none. Parts that match nothing fall back to the main WHERE.
                        If Not strWhere.Substring(intFrom + 5).Contains(" FROM ") Then Exit Do
                        intFrom = intFrom + strWhere.Substring(intFrom + 5).IndexOf(" FROM ") + 5
                    Loop
                    If arrParts(g) <> "" Then
                        If strWhere.Contains("WHERE ") Then
                            strWhere = strWhere & " " & arrParts(g)
                        Else
                            strWhere = " WHERE " & arrParts(g)
                        End If
                    End If
                Else
                    arrParts(g) = arrParts(g).Trim
                    If strWhere.Contains("WHERE ") Then
                        strWhere = strWhere & " " & arrParts(g)
                    Else
                        ' Starting a new WHERE drops the first four characters of the part, so
                        ' "AND X=1" becomes " WHERE X=1". Parts of three characters or fewer are
                        ' ignored here. For example "SELECT * FROM T" with "AND X=1|AND Y=2" gives
                        ' "SELECT * FROM T WHERE X=1 AND Y=2".
                        If arrParts(g).Length > 3 Then strWhere = " WHERE " & arrParts(g).Substring(4)
                    End If
                End If
            End If
        Next
        Return strMain & strWhere & strEnd
    End Function

    ''' <summary>
    ''' Returns the index of the first ")" that closes a bracket opened before sInput starts, i.e.
    ''' the end of the enclosing subquery. For "FROM [T] WHERE (A=1)) X", depth goes 1, 0, then -1
    ''' at the second ")", whose index is returned. With no such bracket, it returns the full
    ''' length.
    ''' </summary>
    Public Function GetEndOfStatement(ByVal sInput As String) As Integer
        Dim x As Integer
        Dim intDepth As Integer = 0
        For x = 0 To sInput.Length - 1
            Select Case sInput(x)
                Case "("c
                    intDepth += 1
                Case ")"c
                    intDepth -= 1
                    If intDepth < 0 Then Return x
            End Select
        Next
        Return sInput.Length
    End Function

    ''' <summary>
    ''' Reads the first word as the table name. A bracketed name with spaces is rebuilt word by word
    ''' until one ends in "]". Missing brackets are added, so "  [MY TABLE] T WHERE ..." gives "[MY
    ''' TABLE]" and "PATIENT P WHERE ..." gives "[PATIENT]".
    ''' </summary>
    Public Function GetTableName(ByVal sInput As String) As String
        Dim arrWords() As String = sInput.Split(" ")
        Dim x As Integer
        Dim strName As String = ""
        ' The last two space-separated words are never examined, so the name must be followed by
        ' at least two more words; "PATIENT" alone returns "".
        Do While x < UBound(arrWords) - 1
            If arrWords(x).Trim <> "" Then
                If strName = "" Then
                    strName = arrWords(x)
                    If Not strName.StartsWith("[") Then Exit Do
                Else
                    strName = strName & " " & arrWords(x)
                    If strName.EndsWith("]") Then Exit Do
                End If
            End If
            x += 1
        Loop
        If strName <> "" Then
            If Not strName.StartsWith("[") Then strName = "[" & strName
            If Not strName.EndsWith("]") Then strName &= "]"
        End If
        Return strName
    End Function


    ''' <summary>
    ''' Pages through the NPI Registry with the given filters and returns one row per provider.
    ''' Providers with an excluded taxonomy are skipped. Network or parse errors are not caught here
    ''' and reach the caller.
    ''' </summary>
    Public Function SearchNPI(Optional ByVal npi As String = "", Optional ByVal firstName As String = "", Optional ByVal lastName As String = "", Optional ByVal organizationName As String = "", Optional ByVal city As String = "", Optional ByVal state As String = "", Optional ByVal zip As String = "") As DataTable
        Dim baseUrl As String = My.Settings.NpiRegistryUrl
        Dim queryParams As String = ""

        ' Each filter is URL-escaped and added with a leading "&", so the configured base URL is
        ' expected to end inside a query string. Blank or whitespace-only arguments are left out.
        If Not String.IsNullOrWhiteSpace(npi) Then queryParams &= "&number=" & Uri.EscapeDataString(npi)
        If Not String.IsNullOrWhiteSpace(firstName) Then queryParams &= "&first_name=" & Uri.EscapeDataString(firstName)
        If Not String.IsNullOrWhiteSpace(lastName) Then queryParams &= "&last_name=" & Uri.EscapeDataString(lastName)
        If Not String.IsNullOrWhiteSpace(organizationName) Then queryParams &= "&organization_name=" & Uri.EscapeDataString(organizationName)
        If Not String.IsNullOrWhiteSpace(city) Then queryParams &= "&city=" & Uri.EscapeDataString(city)
        If Not String.IsNullOrWhiteSpace(state) Then queryParams &= "&state=" & Uri.EscapeDataString(state)
        If Not String.IsNullOrWhiteSpace(zip) Then queryParams &= "&postal_code=" & Uri.EscapeDataString(zip)

        Dim resultTable As New DataTable()
        resultTable.Columns.Add("NPI")
        resultTable.Columns.Add("EntityType")
        resultTable.Columns.Add("FirstName")
        resultTable.Columns.Add("LastName")
        resultTable.Columns.Add("OrganizationName")
        resultTable.Columns.Add("Credential")
        resultTable.Columns.Add("Address1")
        resultTable.Columns.Add("Address2")
        resultTable.Columns.Add("City")
        resultTable.Columns.Add("State")
        resultTable.Columns.Add("PostalCode")
        resultTable.Columns.Add("Phone")
        resultTable.Columns.Add("Fax")
        resultTable.Columns.Add("PrimaryTaxonomy")

        ' Fetches 200 records per request and moves skip forward by 200 each time, so the second
        ' request uses skip=200.
        Dim limit As Integer = 200
        Dim skip As Integer = 0

        Using client As New Net.WebClient()
            Do
                Dim url As String = $"{baseUrl}{queryParams}&limit={limit}&skip={skip}"
                Dim response As String = client.DownloadString(url)
                Dim json = JObject.Parse(response)
                Dim results = TryCast(json("results"), JArray)

                ' An empty or missing results array ends the paging.
                If results Is Nothing OrElse results.Count = 0 Then Exit Do

                For Each provider As JObject In results
                    ' Skipped providers still count toward results.Count, so paging is decided by
                    ' what the service returned, not by the rows kept.
                    If IsExcludedProvider(provider) Then Continue For

                    Dim basic = provider("basic")
                    ' The first taxonomy entry is treated as the primary one and its code fills
                    ' PrimaryTaxonomy.
                    Dim primaryTaxonomy = provider("taxonomies")(0)
                    ' The LOCATION address is preferred, with MAILING as the fallback. If neither
                    ' exists, the null-conditional reads leave all address cells empty.
                    Dim locAddress = provider("addresses").FirstOrDefault(Function(a) a("address_purpose")?.ToString() = "LOCATION")
                    If locAddress Is Nothing Then locAddress = provider("addresses").FirstOrDefault(Function(a) a("address_purpose")?.ToString() = "MAILING")

                    resultTable.Rows.Add(
                    provider("number")?.ToString(),
                    provider("enumeration_type")?.ToString(),
                    basic("first_name")?.ToString(),
                    basic("last_name")?.ToString(),
                    basic("organization_name")?.ToString(),
                    basic("credential")?.ToString(),
                    locAddress?("address_1")?.ToString(),
                    locAddress?("address_2")?.ToString(),
                    locAddress?("city")?.ToString(),
                    locAddress?("state")?.ToString(),
                    locAddress?("postal_code")?.ToString(),
                    locAddress?("telephone_number")?.ToString(),
                    locAddress?("fax_number")?.ToString(),
                    primaryTaxonomy("code")?.ToString()
                )
                Next

                ' A page shorter than the limit is the last one, which saves a final request that
                ' would return nothing.
                If results.Count < limit Then Exit Do
                skip += limit
            Loop
        End Using

        Return resultTable
    End Function
    ''' <summary>
    ''' Prefixes are matched against the start of each taxonomy code, ignoring case; any code
    ''' beginning with "1223P0221X" also begins with "1223".
    ''' </summary>
    Private ReadOnly excludedTaxonomyPrefixes As String() = {
        "1223",
        "1041",
        "106H",
        "101Y",
        "1223P0221X"
    }

    ''' <summary>
    ''' Returns True when any of the provider's taxonomies, not only the primary one, starts with a
    ''' listed prefix. A provider with no taxonomy array, or with only empty codes, is kept.
    ''' </summary>
    Private Function IsExcludedProvider(provider As JObject) As Boolean
        Dim taxonomies As JArray = TryCast(provider("taxonomies"), JArray)
        If taxonomies Is Nothing Then Return False

        For Each taxonomy As JObject In taxonomies
            Dim code As String = taxonomy("code")?.ToString()
            If Not String.IsNullOrEmpty(code) Then
                For Each prefix In excludedTaxonomyPrefixes
                    If code.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) Then
                        Return True
                    End If
                Next
            End If
        Next

        Return False
    End Function
    Class LookupDetails
        Public Property CallingForm As Windows.Forms.Form
        Public Property SQL As String
        Public Property UID As Integer
        Public Property ReturnInteger As Integer
        Public Property ReturnText As String
        Public Property LoadReason As String
        Public Property LoadText As String
    End Class

    ''' <summary>
    ''' Checks the validity of the given U.S. National Provider Identifier (NPI).
    ''' </summary>
    ''' <param name="npi">A 10-digit NPI string.</param>
    ''' <returns>True if the NPI passes the Luhn check and begins with '1' or '2'; otherwise, false.</returns>
    Public Function IsValidNPI(npi As String) As Boolean
        If String.IsNullOrWhiteSpace(npi) OrElse npi.Length <> 10 OrElse Not npi.All(AddressOf Char.IsDigit) Then
            Return False
        End If

        If npi(0) <> "1"c AndAlso npi(0) <> "2"c Then
            Return False
        End If

        Dim checkDigit As Integer = CInt(npi.Substring(9, 1))
        ' The check digit uses the Luhn method over the first nine digits with "80840" in front.
        ' Working from the right, every other digit is doubled, starting with the rightmost, and 9
        ' is subtracted from results above 9. For 1234567893 the sum is 67, giving (10 - 7) Mod 10
        ' = 3, which matches the last digit.
        Dim baseNumber As String = "80840" & npi.Substring(0, 9)
        Dim total As Integer = 0
        Dim [double] As Boolean = True

        For i As Integer = baseNumber.Length - 1 To 0 Step -1
            Dim digit As Integer = CInt(baseNumber(i).ToString())
            If [double] Then
                digit *= 2
                If digit > 9 Then digit -= 9
            End If
            total += digit
            [double] = Not [double]
        Next

        ' The outer Mod 10 turns a sum already divisible by 10 into check digit 0 instead of 10.
        Dim calculatedCheck As Integer = (10 - (total Mod 10)) Mod 10
        Return calculatedCheck = checkDigit
    End Function


    ''' <summary>
    ''' A copy of the builder's insert (the builder rewrites its own at each insert, and returns nothing) that reads
    ''' back the row the server made (sColumns of it, by its identity UID), so the DataRow holds the new UID.
    ''' </summary>
    Public Function InsertReadingBack(cmb As SqlCommandBuilder, sTable As String, Optional sColumns As String = "UID") As SqlCommand
        ' Cloning leaves the builder's own insert command untouched, while the copy keeps its
        ' parameters.
        Dim cmd As SqlCommand = cmb.GetInsertCommand().Clone()
        ' SCOPE_IDENTITY returns the identity made by this statement's own insert, not one made by
        ' a trigger. sTable and sColumns are placed in the text as given, so names needing
        ' brackets must be passed already bracketed.
        cmd.CommandText &= "; SELECT " & sColumns & " FROM " & sTable & " WHERE UID = SCOPE_IDENTITY()"
        ' FirstReturnedRecord copies the selected columns of the returned row back into the
        ' DataRow after the insert, which is how the row receives its server-assigned UID.
        cmd.UpdatedRowSource = UpdateRowSource.FirstReturnedRecord
        Return cmd
    End Function

End Module
