' Decides at application start whether this machine gets full, provisional or restricted access,
' and maintains the SERIALS and REG_CONTACT tables in PHX_SHARED that the decision rests on.
' RunStartupChecks first makes sure PHX_SHARED exists, restoring it and PHX_TEMPLATE from seed
' backups when the SQL Server instance runs on this machine. It then reads the newest SERIALS row,
' recomputes its HMAC-SHA256 stamps and maps its STATUS to a StartupDecision. The Write functions
' and the two silent async checks store each date together with a hash of the serial and that
' date, and later reads recompute the hash before trusting the date. Every query runs on the
' shared connection cnLocal, and the seat limit loaded during evaluation is kept in module state
' for GetLicensedSeatCount.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Module modPhxStartup

    ' -------------------------------------------------------------------------
    ' CONSTANTS
    ' -------------------------------------------------------------------------

    Private Const sDBName As String = "PHX_SHARED"
    ''' <summary>
    ''' Only RestoreKnownSeedBackups uses this name; the database is restored beside PHX_SHARED from
    ''' its own seed file, and the name must match the database recorded inside that file or the
    ''' restore is refused.
    ''' </summary>
    Private Const sTEMPLATE_DB_NAME As String = "PHX_TEMPLATE"

    ' Filenames of the seed backups that RestoreKnownSeedBackups() looks for
    ' in SQL Server's default backup directory when PHX_SHARED is missing.
    Private Const sSHARED_SEED_FILENAME As String = "PHX_SHARED_SEED.bak"
    Private Const sTEMPLATE_SEED_FILENAME As String = "PHX_TEMPLATE.bak"

    ' An unregistered machine may run provisionally for up to this many days
    ' from its performance baseline before access is restricted.
    Private Const iPROVISIONAL_DAYS As Integer = 30

    ' Minimum number of days between stats check-ins.
    Private Const iCHECKIN_INTERVAL_DAYS As Integer = 27

    ' Minimum number of days between provisional registration checks.
    Private Const iPROV_CHECK_INTERVAL_DAYS As Integer = 1

    ' HMAC key used for the tamper detection hashes and the activation keys.
    Private Const sHMAC_KEY As String = "YOUR_HMAC_KEY_HERE"

    ' -------------------------------------------------------------------------
    ' STARTUP DECISION
    ' -------------------------------------------------------------------------

    Enum StartupDecision
        ''' <summary>
        ''' Also returned when STATUS is blank or unknown, or is UNREGISTERED with no performance
        ''' baseline yet.
        ''' </summary>
        ShowWizard          ' Registration incomplete - run wizard
        AllowAccess          ' Registered + key validated - full access
        ProvisionalAccess    ' Unregistered but within grace period
        ''' <summary>
        ''' Also returned when the activation key fails, when the grace period has run out, or when
        ''' STATUS is RETIRED; a tamper result is decided before STATUS is looked at.
        ''' </summary>
        RestrictedAccess     ' Expired, retired, or tampered
        ''' <summary>
        ''' Returned when EnsureDatabaseExists reports an error or when reading the registration
        ''' state throws; sException then carries the exception text.
        ''' </summary>
        StartupFailed        ' Database could not be initialized or read
        EnvironmentError     ' The machine or server environment is unusable
    End Enum

    ' -------------------------------------------------------------------------
    ' STARTUP RESULT OBJECT
    ' -------------------------------------------------------------------------

    Class clsStartupResult
        ' The resolved startup decision
        Public eDecision As StartupDecision

        ' Message to display to the user (if any)
        Public sMessage As String

        ' Serial number if registered
        Public sSerial As String

        ' License number if registered
        Public sLicense As String

        ' Days elapsed in the provisional period
        Public iProvisionalDays As Integer

        ' True if a tamper hash or activation key check failed
        Public blnTampered As Boolean

        ' Exception message if startup failed
        Public sException As String

    End Class

    ' -------------------------------------------------------------------------
    ' SERIAL ROW - internal data structure from SERIALS table
    ' -------------------------------------------------------------------------

    Class clsSerialRow
        ''' <summary>
        ''' Key of the SERIALS row; every UPDATE in this module finds its row by this value.
        ''' </summary>
        Public iUID As Integer
        Public sSerial As String
        Public sStatus As String
        Public sLicense As String
        ''' <summary>
        ''' Nullable dates stay Nothing when the column is NULL, while the string fields hold "" for
        ''' NULL because DBNull converts to an empty string.
        ''' </summary>
        Public dteAssuranceExpires As Date?
        Public dteRegisteredDate As Date?
        Public sActivationKey As String
        ''' <summary>
        ''' Start of the provisional grace period; when present, sPerfBaselineCRC must equal
        ''' ComputeTamperHash of the serial and this date, or the row is treated as tampered.
        ''' </summary>
        Public dtePerfBaseline As Date?
        Public sPerfBaselineCRC As String
        ''' <summary>
        ''' Time of the last successful stats check-in, paired with sStatsUpdateCRC in the same way
        ''' as the baseline and its hash.
        ''' </summary>
        Public dteStatsUpdate As Date?
        Public sStatsUpdateCRC As String
    End Class

    ' -------------------------------------------------------------------------
    ' REG CONTACT FIELDS
    ' -------------------------------------------------------------------------

    Class clsRegContactFields
        ''' <summary>
        ''' Every field starts as "", so a caller of GetRegContactFields gets blanks rather than
        ''' Nothing when there is no row or the read fails.
        ''' </summary>
        Public sContactName As String = ""
        Public sAddress1 As String = ""
        Public sAddress2 As String = ""
        Public sCity As String = ""
        Public sState As String = ""
        Public sZip As String = ""
        Public sPhone As String = ""
        Public sFax As String = ""
        Public sEmail As String = ""
        Public sSpecialty As String = ""
    End Class

    ''' <summary>
    ''' blnChecked becomes True only once the throttle stamp has been written, and blnNowActive only
    ''' after the SERIALS row has been switched to REGISTERED; sException is filled only when an
    ''' exception was caught.
    ''' </summary>
    Class clsProvisionalCheckResult
        Public blnChecked As Boolean = False
        Public blnNowActive As Boolean = False
        Public sMessage As String = ""
        Public sException As String = ""
    End Class

    ' Returns contact info from the REG_CONTACT table
    Public Function GetRegContactFields() As clsRegContactFields
        ' Built before the query so the blank defaults survive any failure; the empty Catch means
        ' a missing table or a failed connection also yields an all-blank result instead of an
        ' error.
        Dim oResult As New clsRegContactFields()
        Try
            ' TOP 1 without ORDER BY takes whichever row the server returns first; WriteRegContact
            ' clears the table before each insert, so normally there is only one.
            Dim sSQL As String = "SELECT TOP 1 " &
                "CONTACT_NAME, CONTACT_ADDRESS1, CONTACT_ADDRESS2, " &
                "       CONTACT_CITY, CONTACT_STATE, CONTACT_ZIP, " &
                "       CONTACT_PHONE, CONTACT_FAX, CONTACT_EMAIL, SPECIALTY " &
                "FROM PHX_SHARED.dbo.REG_CONTACT"
            Using oCmd As New SqlCommand(sSQL, cnLocal)
                Using oReader As SqlDataReader = oCmd.ExecuteReader()
                    If oReader.Read() Then
                        oResult.sContactName = oReader("CONTACT_NAME").ToString()
                        oResult.sAddress1 = oReader("CONTACT_ADDRESS1").ToString()
                        oResult.sAddress2 = oReader("CONTACT_ADDRESS2").ToString()
                        oResult.sCity = oReader("CONTACT_CITY").ToString()
                        oResult.sState = oReader("CONTACT_STATE").ToString()
                        oResult.sZip = oReader("CONTACT_ZIP").ToString()
                        oResult.sPhone = oReader("CONTACT_PHONE").ToString()
                        oResult.sFax = oReader("CONTACT_FAX").ToString()
                        oResult.sEmail = oReader("CONTACT_EMAIL").ToString()
                        oResult.sSpecialty = oReader("SPECIALTY").ToString()
                    End If
                End Using
            End Using
        Catch
        Finally
        End Try
        ' Returned on success, on an empty table and after a swallowed exception alike, so the
        ' caller cannot tell these cases apart.
        Return oResult
    End Function

    ' -------------------------------------------------------------------------
    ' STARTUP SEAT LIMIT CACHE
    ' -------------------------------------------------------------------------
    Private iCachedSeatLimit As Integer = -1  ' -1 = not yet loaded

    ' -------------------------------------------------------------------------
    ' PUBLIC ENTRY POINT
    ' -------------------------------------------------------------------------

    Public Function RunStartupChecks() As clsStartupResult
        ' This object is used only on the two failure paths; the normal path returns the object
        ' built by EvaluateRegistrationState.
        Dim loResult As New clsStartupResult()
        Try
            ' Step 0: Confirm PHX_SHARED exists, restoring it from the seed
            ' backups when it is missing (see EnsureDatabaseExists)
            Dim sEnsureDbError As String = EnsureDatabaseExists()
            ' A non-empty string means PHX_SHARED is still missing or could not be restored, so
            ' the registration state is never read in that case.
            If sEnsureDbError <> "" Then
                loResult.eDecision = StartupDecision.StartupFailed
                loResult.sMessage = "Could not initialize PHX_SHARED database. " & sEnsureDbError
                Return loResult
            End If

            ' Step 1: Evaluate registration state
            Return EvaluateRegistrationState()

        Catch ex As Exception
            ' Catches anything that escapes EnsureDatabaseExists or EvaluateRegistrationState,
            ' although both already turn their own exceptions into a message or a result.
            loResult.eDecision = StartupDecision.StartupFailed
            loResult.sMessage = "Unexpected error during startup checks."
            loResult.sException = ex.Message
            Return loResult
        End Try
    End Function

    ' -------------------------------------------------------------------------
    ' WRITE PROVISIONAL SERIAL
    ' -------------------------------------------------------------------------

    Public Function WriteProvisionalSerial(sSerial As String, sStatus As String, sLicense As String, dteAssuranceExp As Date) As String
        Try
            Dim dteNow As Date = Date.Now
            ' The same dteNow is written as LAST_PERF_BASELINE and hashed into PERF_BASELINE_CRC,
            ' which is the pair EvaluateRegistrationState recomputes; the hash covers the time
            ' only to the whole second.
            Dim sCRC As String = ComputeTamperHash(sSerial, dteNow)

            ' REGISTERED_DATE is left NULL, and ReadActiveSerial sorts NULL dates after dated
            ' rows, so this row can be the active one only while no row has a registration date.
            ' It counts as provisional only if sStatus is UNREGISTERED in some letter case.
            Dim sSQL As String =
                "INSERT INTO PHX_SHARED.dbo.SERIALS " &
                "(SERIAL, STATUS, LICENSE, ASSURANCE_EXPIRES, " &
                " LAST_PERF_BASELINE, PERF_BASELINE_CRC) " &
                "VALUES (@SERIAL, @STATUS, @LICENSE, @ASSURANCE_EXPIRES, " &
                " @BASELINE, @BASELINECRC)"

            Using oCmd As New SqlCommand(sSQL, cnLocal)
                oCmd.Parameters.AddWithValue("@SERIAL", sSerial)
                oCmd.Parameters.AddWithValue("@STATUS", sStatus)
                oCmd.Parameters.AddWithValue("@LICENSE", sLicense)
                oCmd.Parameters.AddWithValue("@ASSURANCE_EXPIRES", dteAssuranceExp)
                oCmd.Parameters.AddWithValue("@BASELINE", dteNow)
                oCmd.Parameters.AddWithValue("@BASELINECRC", sCRC)
                oCmd.ExecuteNonQuery()
            End Using

            ' An empty string signals success and any exception's message is returned instead, so
            ' callers must test for "".
            Return ""
        Catch ex As Exception
            Return ex.Message
        Finally
        End Try
    End Function

    ' -------------------------------------------------------------------------
    ' WRITE REGISTERED SERIAL
    ' -------------------------------------------------------------------------

    Public Function WriteRegisteredSerial(iUID As Integer, sActivationKey As String, dteRegistered As Date) As String
        Try
            ' Only STATUS, REGISTERED_DATE and ACTIVATION_KEY change; the CRC columns are
            ' untouched, so the baseline and check-in hashes stay valid. The stored key passes at
            ' the next start only if it equals GenerateActivationKey for this serial and the
            ' REGISTERED_NAME then in REG_CONTACT.
            Dim sSQL As String =
                "UPDATE PHX_SHARED.dbo.SERIALS " &
                "SET STATUS = @STATUS, " &
                "REGISTERED_DATE = @REGDATE, " &
                "ACTIVATION_KEY = @ACTKEY " &
                "WHERE UID = @UID"

            Using oCmd As New SqlCommand(sSQL, cnLocal)
                oCmd.Parameters.AddWithValue("@STATUS", "REGISTERED")
                oCmd.Parameters.AddWithValue("@REGDATE", dteRegistered)
                oCmd.Parameters.AddWithValue("@ACTKEY", sActivationKey)
                oCmd.Parameters.AddWithValue("@UID", iUID)
                oCmd.ExecuteNonQuery()
            End Using

            ' "" on success and the exception message otherwise; a UID that matches no row also
            ' returns "", because the affected-row count is not checked.
            Return ""
        Catch ex As Exception
            Return ex.Message
        Finally
        End Try
    End Function

    ' -------------------------------------------------------------------------
    ' WRITE CHECK-IN DATE - called after a successful stats check-in
    ' -------------------------------------------------------------------------

    Public Function WriteCheckInDate(iUID As Integer, sSerial As String) As String
        Try
            Dim dteNow As Date = Date.Now
            ' sSerial must equal the row's SERIAL apart from letter case, because
            ' EvaluateRegistrationState rehashes with the stored serial and would report a
            ' mismatch as tampering on the next start.
            Dim sCRC As String = ComputeTamperHash(sSerial, dteNow)

            ' The date and its hash are written in one statement so that SilentCheckInIfDueAsync
            ' and the tamper check always read a matching pair.
            Dim sSQL As String =
                "UPDATE PHX_SHARED.dbo.SERIALS " &
                "SET LAST_STATS_UPDATE = @STATSUPDATE, " &
                "STATS_UPDATE_CRC = @STATSCRC " &
                "WHERE UID = @UID"

            Using oCmd As New SqlCommand(sSQL, cnLocal)
                oCmd.Parameters.AddWithValue("@STATSUPDATE", dteNow)
                oCmd.Parameters.AddWithValue("@STATSCRC", sCRC)
                oCmd.Parameters.AddWithValue("@UID", iUID)
                oCmd.ExecuteNonQuery()
            End Using

            Return ""
        Catch ex As Exception
            Return ex.Message
        Finally
        End Try
    End Function

    ' -------------------------------------------------------------------------
    ' WRITE REG CONTACT
    ' -------------------------------------------------------------------------

    Public Function WriteRegContact(oRegFile As modPhxRegFile.clsRegFile) As String
        Try
            ' Clear existing contact(s) before writing the new one
            Using oDelCmd As New SqlCommand("DELETE FROM PHX_SHARED.dbo.REG_CONTACT", cnLocal)
                ' Deleting every row first makes the new insert the only contact, which
                ' GetRegContactFields and GetRegisteredName then read with TOP 1.
                oDelCmd.ExecuteNonQuery()
            End Using

            Dim sSQL As String =
                "INSERT INTO PHX_SHARED.dbo.REG_CONTACT " &
                "(REGISTERED_NAME, CONTACT_NAME, CONTACT_ADDRESS1, CONTACT_ADDRESS2, " &
                " CONTACT_CITY, CONTACT_STATE, CONTACT_ZIP, CONTACT_PHONE, " &
                " CONTACT_FAX, CONTACT_EMAIL, SPECIALTY, RESELLER_NAME, RESELLER_ID) " &
                "VALUES (@REGNAME, @CONTACTNAME, @ADDR1, @ADDR2, " &
                " @CITY, @STATE, @ZIP, @PHONE, " &
                " @FAX, @EMAIL, @SPECIALTY, @RESELLERNAME, @RESELLERID)"

            Using oCmd As New SqlCommand(sSQL, cnLocal)
                ' The REGISTERED_NAME written here is the name ValidateActivationKey hashes, so
                ' changing it makes the stored activation key fail at the next start.
                oCmd.Parameters.AddWithValue("@REGNAME", oRegFile.GetField("REGISTERED_NAME"))
                oCmd.Parameters.AddWithValue("@CONTACTNAME", oRegFile.GetField("CONTACT_NAME"))
                oCmd.Parameters.AddWithValue("@ADDR1", oRegFile.GetField("CONTACT_ADDRESS1"))
                oCmd.Parameters.AddWithValue("@ADDR2", oRegFile.GetField("CONTACT_ADDRESS2"))
                oCmd.Parameters.AddWithValue("@CITY", oRegFile.GetField("CONTACT_CITY"))
                oCmd.Parameters.AddWithValue("@STATE", oRegFile.GetField("CONTACT_STATE"))
                oCmd.Parameters.AddWithValue("@ZIP", oRegFile.GetField("CONTACT_ZIP"))
                oCmd.Parameters.AddWithValue("@PHONE", oRegFile.GetField("CONTACT_PHONE"))
                oCmd.Parameters.AddWithValue("@FAX", oRegFile.GetField("CONTACT_FAX"))
                oCmd.Parameters.AddWithValue("@EMAIL", oRegFile.GetField("CONTACT_EMAIL"))
                oCmd.Parameters.AddWithValue("@SPECIALTY", oRegFile.GetField("SPECIALTY"))
                oCmd.Parameters.AddWithValue("@RESELLERNAME", oRegFile.GetField("RESELLER_NAME"))
                oCmd.Parameters.AddWithValue("@RESELLERID", oRegFile.GetField("RESELLER_ID"))
                oCmd.ExecuteNonQuery()
            End Using

            Return ""
        Catch ex As Exception
            ' Errors come back as text, the same convention as the other Write functions.
            Return ex.Message
        End Try
    End Function

    ' -------------------------------------------------------------------------
    ' FIRST-RUN RESTORE OF PHX_SHARED
    '
    ' If PHX_SHARED does not exist and the SQL Server instance runs on this
    ' machine, the seed backups (PHX_SHARED_SEED.bak and PHX_TEMPLATE.bak) are
    ' looked up in the instance's default backup directory. Each backup's
    ' embedded database name is checked with RESTORE HEADERONLY, and it is
    ' restored with RESTORE DATABASE ... WITH MOVE into the instance's default
    ' data and log folders.
    ' -------------------------------------------------------------------------

    ' Confirms PHX_SHARED exists, restoring it from the seed backups in SQL
    ' Server's default backup directory when it is missing. Returns "" on
    ' success, or an error message on failure.
    Private Function EnsureDatabaseExists() As String
        Try
            ' Checked first so that an existing database costs one query and no server-property or
            ' registry reads.
            If DatabaseExists(sDBName) Then Return ""

            ' Auto-create is only possible when the SQL Server instance runs
            ' on the same machine as the application
            If Not IsSqlServerLocalMachine() Then
                Return "PHX_SHARED does not exist on this SQL Server instance, " &
                    "and the instance is not running on this machine. This normally " &
                    "means the server was never provisioned through the Phoenix " &
                    "installer's Server-install option. Please run the installer's " &
                    "Server option on the server itself first, then try again from this machine."
            End If

            ' The seed files are looked up only in this directory; an empty answer means the
            ' registry value could not be read.
            Dim sBackupDir As String = GetBackupDirectory()
            If sBackupDir = "" Then
                Return "Could not determine the SQL Server instance's default backup directory."
            End If

            ' The "" or error message from RestoreKnownSeedBackups is passed straight back to
            ' RunStartupChecks.
            Return RestoreKnownSeedBackups(sBackupDir)
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Private Function DatabaseExists(sDatabaseName As String) As Boolean
        Dim sSQL As String = "SELECT name FROM sys.databases WHERE name = @DbName"
        Using oCmd As New SqlCommand(sSQL, cnLocal)
            oCmd.Parameters.AddWithValue("@DbName", sDatabaseName)
            ' ExecuteScalar returns Nothing when no row matches, so any non-Nothing value means a
            ' database with that name exists.
            Return oCmd.ExecuteScalar() IsNot Nothing
        End Using
    End Function

    ' SERVERPROPERTY('MachineName') reports the machine hosting the SQL Server
    ' instance; it is compared against this machine's name.
    Private Function IsSqlServerLocalMachine() As Boolean
        Dim sInstanceMachine As String = GetServerProperty("MachineName")
        ' An empty property value counts as not local, so an unknown host name blocks the
        ' automatic restore instead of allowing it.
        If sInstanceMachine = "" Then Return False
        Return String.Equals(sInstanceMachine, Environment.MachineName, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function GetServerProperty(sPropertyName As String) As String
        ' SERVERPROPERTY returns sql_variant, so the value is cast to NVARCHAR; an unknown
        ' property name yields NULL, which becomes "".
        Dim sSQL As String = "SELECT CAST(SERVERPROPERTY(@PropName) AS NVARCHAR(512))"
        Using oCmd As New SqlCommand(sSQL, cnLocal)
            oCmd.Parameters.AddWithValue("@PropName", sPropertyName)
            Dim oResult As Object = oCmd.ExecuteScalar()
            If oResult Is Nothing OrElse IsDBNull(oResult) Then Return ""
            Return oResult.ToString()
        End Using
    End Function

    ' Reads SQL Server's default backup directory from the instance's
    ' registry settings.
    Private Function GetBackupDirectory() As String
        ' xp_instance_regread resolves this key to the connected instance's own registry area, so
        ' a named instance reports its own BackupDirectory.
        Dim sSQL As String =
            "EXEC master.dbo.xp_instance_regread " &
            "N'HKEY_LOCAL_MACHINE', N'Software\Microsoft\MSSQLServer\MSSQLServer', " &
            "N'BackupDirectory', @Result OUTPUT"
        Using oCmd As New SqlCommand(sSQL, cnLocal)
            Dim oParam As New SqlParameter("@Result", SqlDbType.NVarChar, 512)
            oParam.Direction = ParameterDirection.Output
            oCmd.Parameters.Add(oParam)
            oCmd.ExecuteNonQuery()

            ' The value arrives only through the output parameter; NULL or no value gives "",
            ' which EnsureDatabaseExists reports as an error.
            If oParam.Value Is Nothing OrElse IsDBNull(oParam.Value) Then Return ""
            Return CStr(oParam.Value)
        End Using
    End Function

    ' Restores the live database (PHX_SHARED) and the template (PHX_TEMPLATE)
    ' from their seed backups. Returns "" on success, or the first failure's
    ' message.
    Private Function RestoreKnownSeedBackups(sBackupDir As String) As String
        Dim sError As String

        ' PHX_SHARED is restored first; when that fails, the template restore is not attempted.
        sError = RestoreNamedSeedBackup(sBackupDir, sSHARED_SEED_FILENAME, sDBName)
        If sError <> "" Then Return sError

        ' Once PHX_SHARED exists, a later start returns from EnsureDatabaseExists before reaching
        ' this point, so a template restore that fails here is not tried again by startup.
        sError = RestoreNamedSeedBackup(sBackupDir, sTEMPLATE_SEED_FILENAME, sTEMPLATE_DB_NAME)
        If sError <> "" Then Return sError

        Return ""
    End Function

    ' Restores one seed backup under the expected database name, skipping it
    ' when that database already exists. Returns "" on success, or an error
    ' message on failure.
    Private Function RestoreNamedSeedBackup(sBackupDir As String, sSeedFileName As String, sExpectedDbName As String) As String
        Try
            ' A database that is already present is left alone and counts as success, so calling
            ' this twice does no harm.
            If DatabaseExists(sExpectedDbName) Then Return ""

            Dim sBackupPath As String = Path.Combine(sBackupDir, sSeedFileName)

            ' Confirm which database this file actually contains, and refuse to
            ' restore a file that isn't for the expected database (e.g. a
            ' wrong/unrelated backup sitting in the same location).
            Dim sSourceDbName As String = ""
            ' RESTORE HEADERONLY returns one row per backup set in the file; only the first row's
            ' DatabaseName is compared.
            Dim sSQL As String = "RESTORE HEADERONLY FROM DISK = @BackupPath"
            Using oCmd As New SqlCommand(sSQL, cnLocal)
                oCmd.Parameters.AddWithValue("@BackupPath", sBackupPath)
                Using oReader As SqlDataReader = oCmd.ExecuteReader()
                    If oReader.Read() Then
                        sSourceDbName = oReader("DatabaseName").ToString()
                    End If
                End Using
            End Using

            ' An empty name means the header query returned no row or a blank DatabaseName.
            If sSourceDbName = "" Then
                Return "Could not read " & sSeedFileName & " from " & sBackupDir & ". " &
                    "Confirm the file exists and SQL Server's service account can read it."
            End If
            ' Compared without regard to case, so a header naming phx_shared still matches
            ' PHX_SHARED.
            If Not String.Equals(sSourceDbName, sExpectedDbName, StringComparison.OrdinalIgnoreCase) Then
                Return sSeedFileName & " is a backup of '" & sSourceDbName & "', " &
                    "not the expected '" & sExpectedDbName & "'. Refusing to restore - " &
                    "this file may be the wrong backup."
            End If

            ' The logical names of the data and log files are read from the
            ' backup rather than assumed.
            Dim sDataLogicalName As String = ""
            Dim sLogLogicalName As String = ""
            ' RESTORE FILELISTONLY lists every file in the backup; Type D marks data files and L
            ' marks log files, and only the first of each is kept, so only those two receive MOVE
            ' clauses.
            sSQL = "RESTORE FILELISTONLY FROM DISK = @BackupPath"
            Using oCmd As New SqlCommand(sSQL, cnLocal)
                oCmd.Parameters.AddWithValue("@BackupPath", sBackupPath)
                Using oReader As SqlDataReader = oCmd.ExecuteReader()
                    While oReader.Read()
                        Dim sLogicalName As String = oReader("LogicalName").ToString()
                        Dim sFileType As String = oReader("Type").ToString()
                        If sFileType = "D" AndAlso sDataLogicalName = "" Then
                            sDataLogicalName = sLogicalName
                        ElseIf sFileType = "L" AndAlso sLogLogicalName = "" Then
                            sLogLogicalName = sLogicalName
                        End If
                    End While
                End Using
            End Using

            ' Both logical names are needed for the two MOVE clauses; a backup lacking either is
            ' rejected before any restore is attempted.
            If sDataLogicalName = "" OrElse sLogLogicalName = "" Then
                Return "Could not read logical file names from " & sSeedFileName & "."
            End If

            ' These properties give the instance's default folders, and an empty result for either
            ' one aborts the restore before it starts.
            Dim sDataDir As String = GetServerProperty("InstanceDefaultDataPath")
            Dim sLogDir As String = GetServerProperty("InstanceDefaultLogPath")
            If sDataDir = "" OrElse sLogDir = "" Then
                Return "Could not determine the SQL Server instance's default data/log paths."
            End If

            ' File names follow the target database; for example PHX_TEMPLATE becomes
            ' PHX_TEMPLATE.mdf in the data folder and PHX_TEMPLATE_log.ldf in the log folder.
            Dim sDataPath As String = Path.Combine(sDataDir, sExpectedDbName & ".mdf")
            Dim sLogPath As String = Path.Combine(sLogDir, sExpectedDbName & "_log.ldf")

            ' MOVE places the data and log files in the instance's default
            ' data and log folders.
            sSQL = "RESTORE DATABASE " & EscapeSqlIdentifier(sExpectedDbName) &
                " FROM DISK = @BackupPath" &
                " WITH MOVE '" & EscapeSqlLiteral(sDataLogicalName) & "' TO '" & EscapeSqlLiteral(sDataPath) & "'" &
                ", MOVE '" & EscapeSqlLiteral(sLogLogicalName) & "' TO '" & EscapeSqlLiteral(sLogPath) & "'"

            ' The backup path stays a parameter, while the database name and MOVE values are
            ' written into the text through the escaping helpers.
            Using oCmd As New SqlCommand(sSQL, cnLocal)
                oCmd.Parameters.AddWithValue("@BackupPath", sBackupPath)
                ' 120 seconds, four times the SqlCommand default of 30, because a restore copies
                ' the whole database.
                oCmd.CommandTimeout = 120
                oCmd.ExecuteNonQuery()
            End Using

            Return ""
        Catch ex As Exception
            ' The seed file name is prefixed so the message shown by RunStartupChecks identifies
            ' which of the two restores failed.
            Return "Error restoring " & sSeedFileName & ": " & ex.Message
        End Try
    End Function

    ' Escaping for a literal written directly into SQL text (the MOVE clauses
    ' of RESTORE DATABASE), where single-quote doubling is used.
    Private Function EscapeSqlLiteral(sValue As String) As String
        ' Doubling single quotes keeps the value inside its quoted literal; for example it's
        ' becomes it''s.
        Return sValue.Replace("'", "''")
    End Function

    Private Function EscapeSqlIdentifier(sValue As String) As String
        ' Brackets delimit the name, and a closing bracket inside it is doubled, so a]b becomes
        ' [a]]b].
        Return "[" & sValue.Replace("]", "]]") & "]"
    End Function

    ' -------------------------------------------------------------------------
    ' REGISTRATION STATE EVALUATION
    ' -------------------------------------------------------------------------

    Private Function EvaluateRegistrationState() As clsStartupResult
        ' Checks run in a fixed order: missing row, then the two hash checks, then STATUS, so a
        ' hash failure wins even over a valid activation key.
        Dim loResult As New clsStartupResult()
        Try
            ' Retrieve the most recent serial
            Dim oSerial As clsSerialRow = ReadActiveSerial()

            ' No serial record at all - register
            If oSerial Is Nothing Then
                loResult.eDecision = StartupDecision.ShowWizard
                loResult.sMessage = "No registration found."
                Return loResult
            End If

            ' Serial and license are copied before any check, so even restricted results carry
            ' them. The seat limit is loaded right after this, so when no row exists or an earlier
            ' read throws, GetLicensedSeatCount keeps its earlier value, which is -1 on a first
            ' run.
            loResult.sSerial = oSerial.sSerial
            loResult.sLicense = oSerial.sLicense

            ' Load concurrent user limit from the LICENSES table
            iCachedSeatLimit = modPhxSerialValidation.GetConcurrentUsers(loResult.sLicense)

            ' Verify DATA path integrity
            Dim blnDataTampered As Boolean = False
            Dim blnStatsTampered As Boolean = False

            ' A NULL date skips its check, so a row without a baseline or without a check-in is
            ' never flagged for that column.
            If oSerial.dtePerfBaseline IsNot Nothing Then
                Dim sExpectedPerfCRC As String = ComputeTamperHash(oSerial.sSerial, oSerial.dtePerfBaseline.Value)
                blnDataTampered = (oSerial.sPerfBaselineCRC <> sExpectedPerfCRC)
            End If

            If oSerial.dteStatsUpdate IsNot Nothing Then
                Dim sExpectedStatsCRC As String = ComputeTamperHash(oSerial.sSerial, oSerial.dteStatsUpdate.Value)
                blnStatsTampered = (oSerial.sStatsUpdateCRC <> sExpectedStatsCRC)
            End If

            ' Either mismatch is enough; for example, a baseline date edited directly in the table
            ' no longer hashes to the stored PERF_BASELINE_CRC, and the row is restricted.
            loResult.blnTampered = blnDataTampered OrElse blnStatsTampered

            If loResult.blnTampered Then
                loResult.eDecision = StartupDecision.RestrictedAccess
                loResult.sMessage = "Registration data integrity check failed. Please contact support."
                Return loResult
            End If

            ' Route based on status
            Select Case oSerial.sStatus.ToUpper()

                ' STATUS is compared after ToUpper, so Registered and registered match as well; a
                ' NULL STATUS reads as "" and falls to Case Else.
                Case "REGISTERED"
                    ' Validate activation key
                    If ValidateActivationKey(oSerial.sSerial, oSerial.sActivationKey) Then
                        ' Access is granted only when the stored key equals the key generated from
                        ' the serial and the current REGISTERED_NAME.
                        loResult.eDecision = StartupDecision.AllowAccess
                        loResult.sMessage = "Registered."
                    Else
                        loResult.eDecision = StartupDecision.RestrictedAccess
                        loResult.sMessage = "Activation key validation failed. Please contact support."
                        ' A key mismatch is also reported as tampering, so callers see blnTampered
                        ' True along with RestrictedAccess.
                        loResult.blnTampered = True
                    End If

                Case "UNREGISTERED"
                    ' Days elapsed since the performance baseline
                    If oSerial.dtePerfBaseline IsNot Nothing Then
                        ' Whole days from the baseline to now decide the grace period; for
                        ' example, a baseline 10 days back gives ProvisionalAccess with 20 day(s)
                        ' remaining.
                        Dim iDaysElapsed As Integer = CInt(DateDiff(DateInterval.Day, oSerial.dtePerfBaseline.Value, Date.Now))
                        loResult.iProvisionalDays = iDaysElapsed

                        ' The limit is inclusive: day 30 still gives provisional access with 0
                        ' day(s) remaining, and day 31 is restricted. A baseline in the future
                        ' gives a negative count and more than 30 days remaining.
                        If iDaysElapsed <= iPROVISIONAL_DAYS Then
                            loResult.eDecision = StartupDecision.ProvisionalAccess
                            loResult.sMessage = "Provisional access. " &
                                (iPROVISIONAL_DAYS - iDaysElapsed).ToString() &
                                " day(s) remaining."
                        Else
                            loResult.eDecision = StartupDecision.RestrictedAccess
                            loResult.sMessage = "Provisional period has expired. Please contact support."
                        End If
                    Else
                        ' No baseline - first ever launch not yet initialized
                        loResult.eDecision = StartupDecision.ShowWizard
                        ' An UNREGISTERED row with no baseline sends the user to the wizard rather
                        ' than starting a grace period here.
                        loResult.sMessage = "Registration incomplete."
                    End If

                Case "RETIRED"
                    loResult.eDecision = StartupDecision.RestrictedAccess
                    loResult.sMessage = "This serial number has been retired. Please contact support."

                Case Else
                    ' Unknown statuses are not restricted; they send the user back to the wizard.
                    loResult.eDecision = StartupDecision.ShowWizard
                    loResult.sMessage = "Unrecognized registration status."

            End Select

        Catch ex As Exception
            ' Any failure reading SERIALS or REG_CONTACT ends as StartupFailed, keeping the serial
            ' and license if they were already copied.
            loResult.eDecision = StartupDecision.StartupFailed
            loResult.sMessage = "Could not read registration state."
            loResult.sException = ex.Message
        Finally
        End Try

        Return loResult
    End Function

    ' -------------------------------------------------------------------------
    ' SERIAL READER - most recent row
    ' -------------------------------------------------------------------------

    Private Function ReadActiveSerial() As clsSerialRow
        ' SQL Server sorts NULL lowest, so with REGISTERED_DATE DESC the rows that have a
        ' registration date come first, newest first. UID DESC breaks ties, including among rows
        ' with no date.
        Dim sSQL As String =
            "SELECT TOP 1 " &
            "   UID, SERIAL, STATUS, LICENSE, ASSURANCE_EXPIRES, " &
            "   REGISTERED_DATE, ACTIVATION_KEY, " &
            "   LAST_PERF_BASELINE, PERF_BASELINE_CRC, " &
            "   LAST_STATS_UPDATE, STATS_UPDATE_CRC " &
            "FROM PHX_SHARED.dbo.SERIALS " &
            "ORDER BY REGISTERED_DATE DESC, UID DESC"

        Using oCmd As New SqlCommand(sSQL, cnLocal)
            Using oReader As SqlDataReader = oCmd.ExecuteReader()

                ' An empty table gives Nothing, which EvaluateRegistrationState turns into
                ' ShowWizard and the silent checks treat as nothing to do.
                If Not oReader.Read() Then Return Nothing

                Dim oRow As New clsSerialRow()
                oRow.iUID = CInt(oReader("UID"))
                oRow.sSerial = oReader("SERIAL").ToString()
                oRow.sStatus = oReader("STATUS").ToString()
                oRow.sLicense = oReader("LICENSE").ToString()
                oRow.sActivationKey = oReader("ACTIVATION_KEY").ToString()
                oRow.sPerfBaselineCRC = oReader("PERF_BASELINE_CRC").ToString()
                oRow.sStatsUpdateCRC = oReader("STATS_UPDATE_CRC").ToString()

                ' Date columns are tested for DBNull before CDate, because CDate throws on DBNull;
                ' the string columns need no test, since DBNull.ToString gives "".
                If Not IsDBNull(oReader("ASSURANCE_EXPIRES")) Then
                    oRow.dteAssuranceExpires = CDate(oReader("ASSURANCE_EXPIRES"))
                End If

                If Not IsDBNull(oReader("REGISTERED_DATE")) Then
                    oRow.dteRegisteredDate = CDate(oReader("REGISTERED_DATE"))
                End If

                If Not IsDBNull(oReader("LAST_PERF_BASELINE")) Then
                    oRow.dtePerfBaseline = CDate(oReader("LAST_PERF_BASELINE"))
                End If

                If Not IsDBNull(oReader("LAST_STATS_UPDATE")) Then
                    oRow.dteStatsUpdate = CDate(oReader("LAST_STATS_UPDATE"))
                End If

                Return oRow

            End Using
        End Using
    End Function

    ' -------------------------------------------------------------------------
    ' ACTIVATION KEY VALIDATION
    ' -------------------------------------------------------------------------

    Private Function ValidateActivationKey(sSerial As String, sActivationKey As String) As Boolean
        ' A blank serial or key fails at once, so a REGISTERED row without a key never passes.
        If sSerial = "" OrElse sActivationKey = "" Then Return False

        ' The key is bound to the registered name in REG_CONTACT, so an empty or unreadable table
        ' makes every key fail.
        Dim sRegisteredName As String = GetRegisteredName()
        If sRegisteredName = "" Then Return False

        Dim sExpected As String = GenerateActivationKey(sSerial, sRegisteredName)
        ' Upper-casing both sides makes the comparison ignore letter case in the supplied key.
        Return sActivationKey.ToUpper() = sExpected.ToUpper()
    End Function

    Public Function GenerateActivationKey(sSerial As String, sRegisteredName As String) As String
        ' Both parts are upper-cased and trimmed, so case and surrounding spaces do not change the
        ' key; for example, serial "ab12 " with name " north office" gives the payload AB12|NORTH
        ' OFFICE.
        Dim sPayload As String = sSerial.ToUpper().Trim() & "|" & sRegisteredName.ToUpper().Trim()
        Dim byKey() As Byte = Encoding.UTF8.GetBytes(sHMAC_KEY)
        Dim byPayload() As Byte = Encoding.UTF8.GetBytes(sPayload)

        Using oHmac As New HMACSHA256(byKey)
            Dim byHash() As Byte = oHmac.ComputeHash(byPayload)
            ' The 32-byte HMAC becomes 64 upper-case hex characters. The first 24 form the key as
            ' PHX-ACT- followed by three hyphen-separated groups of eight.
            Dim sHex As String = BitConverter.ToString(byHash).Replace("-", "").ToUpper()
            Return "PHX-ACT-" &
                sHex.Substring(0, 8) & "-" &
                sHex.Substring(8, 8) & "-" &
                sHex.Substring(16, 8)
        End Using
    End Function

    Private Function GetRegisteredName() As String
        Try
            ' A NULL value, no row or any error all give "", which ValidateActivationKey treats as
            ' a failure.
            Dim sSQL As String = "SELECT TOP 1 REGISTERED_NAME FROM PHX_SHARED.dbo.REG_CONTACT"
            Using oCmd As New SqlCommand(sSQL, cnLocal)
                Dim oResult As Object = oCmd.ExecuteScalar()
                Return If(oResult IsNot Nothing AndAlso Not IsDBNull(oResult), oResult.ToString(), "")
            End Using
        Catch
            Return ""
        Finally
        End Try
    End Function

    ' -------------------------------------------------------------------------
    ' TAMPER HASH - HMAC-SHA256 for DATA path writes
    ' -------------------------------------------------------------------------

    Private Function ComputeTamperHash(sSerial As String, dteValue As Date) As String
        ' The serial is upper-cased but not trimmed, and the date is formatted to whole seconds,
        ' so fractions of a second do not affect the hash; a time of 9:05:07.8 pm contributes
        ' 21:05:07.
        Dim sPayload As String = sSerial.ToUpper() & "|" & dteValue.ToString("yyyy-MM-dd HH:mm:ss")
        Dim byKey() As Byte = Encoding.UTF8.GetBytes(sHMAC_KEY)
        Dim byPayload() As Byte = Encoding.UTF8.GetBytes(sPayload)
        Using oHmac As New HMACSHA256(byKey)
            Dim byHash() As Byte = oHmac.ComputeHash(byPayload)
            ' Returns all 64 upper-case hex characters; stored CRCs are compared to this string
            ' exactly, with no case folding.
            Return BitConverter.ToString(byHash).Replace("-", "").ToUpper()
        End Using
    End Function

    ' -------------------------------------------------------------------------
    ' GET LICENSED SEAT COUNT - returns the concurrent user limit
    ' from the LICENSES table. Cached at startup during account check.
    ' -------------------------------------------------------------------------
    Public Function GetLicensedSeatCount() As Integer
        ' Stays -1 until EvaluateRegistrationState has loaded the limit, so the value is
        ' meaningful only after RunStartupChecks has reached a SERIALS row.
        Return iCachedSeatLimit
    End Function

    ' -------------------------------------------------------------------------
    ' SILENT CHECK-IN - submits stats to the registration server when the
    ' last verified check-in is at least iCHECKIN_INTERVAL_DAYS old.
    ' Errors are ignored.
    ' -------------------------------------------------------------------------

    Public Async Function SilentCheckInIfDueAsync(sSerial As String, sSQLInstance As String) As Task
        Try
            ' The active row supplies the UID and the stored check-in stamp; the caller's sSerial,
            ' not the row's serial, is what gets hashed and submitted.
            Dim oSerial As clsSerialRow = ReadActiveSerial()
            If oSerial Is Nothing Then Exit Function

            ' Check elapsed time against the check-in interval
            Dim blnDue As Boolean = True
            ' The check-in starts as due, and only a check-in date whose hash verifies can make it
            ' not due, so a missing date or a mismatched hash both lead to a submit.
            If oSerial.dteStatsUpdate IsNot Nothing Then
                Dim sExpectedCRC As String = ComputeTamperHash(sSerial, oSerial.dteStatsUpdate.Value)
                If oSerial.sStatsUpdateCRC = sExpectedCRC Then
                    Dim iDaysElapsed As Integer = CInt(DateDiff(DateInterval.Day, oSerial.dteStatsUpdate.Value, Date.Now))
                    ' The interval is inclusive: 26 days since the last check-in is not due, and
                    ' 27 is.
                    blnDue = (iDaysElapsed >= iCHECKIN_INTERVAL_DAYS)
                End If
            End If

            If Not blnDue Then Exit Function

            Dim oAPI As New clsPhxRegistrationAPI()
            Dim oResult As clsPhxRegistrationAPI.clsPhxAPIResult =
                Await oAPI.SubmitCheckInAsync(sSerial, sSQLInstance)

            ' The date is stamped only after a successful submit, so a failed attempt leaves the
            ' check-in due on the next call. The error text from WriteCheckInDate is ignored, and
            ' the empty Catch discards any exception.
            If oResult.blnSuccess Then
                WriteCheckInDate(oSerial.iUID, sSerial)
            End If

        Catch
        End Try
    End Function

    ' -------------------------------------------------------------------------
    ' SILENT PROVISIONAL CHECK - requests the registration file from the
    ' registration server (at most once per day unless forced) and applies
    ' the activation when one is received. Returns clsProvisionalCheckResult.
    ' -------------------------------------------------------------------------

    Public Async Function SilentProvisionalCheckAsync(sSerial As String, Optional blnForceCheck As Boolean = False) As Task(Of clsProvisionalCheckResult)
        Dim oCheckResult As New clsProvisionalCheckResult()

        Try
            Dim oSerial As clsSerialRow = ReadActiveSerial()
            ' No row means there is nothing to activate, and blnChecked stays False.
            If oSerial Is Nothing Then
                oCheckResult.sMessage = "No registration found."
                Return oCheckResult
            End If

            ' Skip the daily throttle when the caller demands an immediate
            ' check. Forced checks also overwrite LAST_PROV_CHECK.
            If Not blnForceCheck Then

                ' Check daily throttle using LAST_PROV_CHECK + PROV_CHECK_CRC
                Dim sThrottleSQL As String =
                    "SELECT LAST_PROV_CHECK, PROV_CHECK_CRC " &
                    "FROM PHX_SHARED.dbo.SERIALS WHERE UID = @UID"
                Dim dteLastCheck As Date? = Nothing
                Dim sThrottleCRC As String = ""
                ' The throttle pair is read directly because clsSerialRow does not carry
                ' LAST_PROV_CHECK or PROV_CHECK_CRC.
                Using oCmd As New SqlCommand(sThrottleSQL, cnLocal)
                    oCmd.Parameters.AddWithValue("@UID", oSerial.iUID)
                    Using oReader As SqlDataReader = oCmd.ExecuteReader()
                        If oReader.Read() Then
                            If Not IsDBNull(oReader("LAST_PROV_CHECK")) Then
                                dteLastCheck = CDate(oReader("LAST_PROV_CHECK"))
                            End If
                            sThrottleCRC = oReader("PROV_CHECK_CRC").ToString()
                        End If
                    End Using
                End Using

                ' Verify CRC before trusting the throttle value
                If dteLastCheck IsNot Nothing Then
                    Dim sExpectedCRC As String = ComputeTamperHash(sSerial, dteLastCheck.Value)
                    ' A throttle date whose hash does not match is ignored rather than honoured,
                    ' so the check goes ahead.
                    If sThrottleCRC = sExpectedCRC Then
                        Dim iDaysElapsed As Integer = CInt(DateDiff(DateInterval.Day, dteLastCheck.Value, Date.Now))
                        ' With the one-day interval, only an elapsed count of 0 days blocks the
                        ' check.
                        If iDaysElapsed < iPROV_CHECK_INTERVAL_DAYS Then
                            oCheckResult.sMessage = "Already checked today. Try again tomorrow."
                            Return oCheckResult
                        End If
                    End If
                End If

            End If  ' blnForceCheck

            ' Update throttle timestamp before the network call.
            Dim dteNow As Date = Date.Now
            ' The stamp is written before the request, so the day's check is used up even when the
            ' network call fails or throws.
            Dim sNewCRC As String = ComputeTamperHash(sSerial, dteNow)
            Using oCmd As New SqlCommand(
                "UPDATE PHX_SHARED.dbo.SERIALS " &
                "SET LAST_PROV_CHECK = @CHECKDATE, " &
                "PROV_CHECK_CRC = @CRC " &
                "WHERE UID = @UID", cnLocal)
                oCmd.Parameters.AddWithValue("@CHECKDATE", dteNow)
                oCmd.Parameters.AddWithValue("@CRC", sNewCRC)
                oCmd.Parameters.AddWithValue("@UID", oSerial.iUID)
                oCmd.ExecuteNonQuery()
            End Using

            ' Set as soon as the stamp is stored, so callers can tell an attempted check from a
            ' throttled one.
            oCheckResult.blnChecked = True

            ' Request registration file from server
            Dim oAPI As New clsPhxRegistrationAPI()
            Dim oResult As clsPhxRegistrationAPI.clsPhxAPIResult =
                Await oAPI.RequestRegistrationFileAsync(sSerial)

            ' An unreachable server and an error response both report pending approval, with no
            ' exception text.
            If Not oResult.blnSuccess Then
                ' Request failed - server unreachable or error response
                oCheckResult.sMessage = "Still pending approval."
                Return oCheckResult
            End If

            ' Parse the returned payload
            Dim oRegFile As modPhxRegFile.clsRegFile =
                modPhxRegFile.ParseRegFile(oResult.sData)

            ' A payload that is not a registration file is treated the same as a failed request.
            If Not oRegFile.blnIsRegistered Then
                ' Payload is not a registration file - still unregistered
                oCheckResult.sMessage = "Still pending approval."
                Return oCheckResult
            End If

            ' Registration file received - apply activation
            Dim sActivationKey As String = oRegFile.GetField("ACTIVATION_KEY")
            ' A registration file without an ACTIVATION_KEY leaves the SERIALS row unchanged.
            If sActivationKey = "" Then
                oCheckResult.sMessage = "Still pending approval."
                Return oCheckResult
            End If

            ' Validate the activation key against the serial before trusting the registration
            If Not ValidateActivationKey(sSerial, sActivationKey) Then
                ' The key is checked against the REGISTERED_NAME already in REG_CONTACT, since
                ' WriteRegContact runs only after this point; on failure the SERIALS row is left
                ' unchanged.
                oCheckResult.sMessage = "Activation key validation failed. Please contact support."
                Return oCheckResult
            End If

            ' Registration defaults to today and assurance to one year from today; each default is
            ' kept when the file's field is blank.
            Dim dteRegistered As Date = Date.Today
            Dim sRegStr As String = oRegFile.GetField("REGISTERED_DATE")
            If sRegStr <> "" Then Date.TryParse(sRegStr, dteRegistered)

            Dim dteAssuranceExp As Date = Date.Today.AddYears(1)
            Dim sAssuranceStr As String = oRegFile.GetField("ASSURANCE_EXPIRES")
            If sAssuranceStr <> "" Then Date.TryParse(sAssuranceStr, dteAssuranceExp)

            Using oCmd As New SqlCommand(
                "UPDATE PHX_SHARED.dbo.SERIALS " &
                "SET STATUS = @STATUS, REGISTERED_DATE = @REGDATE, " &
                "ACTIVATION_KEY = @ACTKEY, ASSURANCE_EXPIRES = @ASSURANCE " &
                "WHERE UID = @UID", cnLocal)
                ' Sets the same columns as WriteRegisteredSerial plus ASSURANCE_EXPIRES. The hash
                ' columns are not touched, so the baseline and check-in hashes stay valid.
                oCmd.Parameters.AddWithValue("@STATUS", "REGISTERED")
                oCmd.Parameters.AddWithValue("@REGDATE", dteRegistered)
                oCmd.Parameters.AddWithValue("@ACTKEY", sActivationKey)
                oCmd.Parameters.AddWithValue("@ASSURANCE", dteAssuranceExp)
                oCmd.Parameters.AddWithValue("@UID", oSerial.iUID)
                oCmd.ExecuteNonQuery()
            End Using

            ' Write contact info to REG_CONTACT
            If oRegFile.GetField("REGISTERED_NAME") <> "" Then
                ' WriteRegContact replaces every contact row, and its error message is discarded,
                ' so activation is still reported when the contact write fails.
                WriteRegContact(oRegFile)
            End If

            oCheckResult.blnNowActive = True
            oCheckResult.sMessage = "Activation key received! Registration is now active."

        Catch ex As Exception
            ' Any exception, including one from the throttle write, lands here; blnChecked may
            ' already be True if the failure came after the stamp was stored.
            oCheckResult.sMessage = "An error occurred while checking registration status."
            oCheckResult.sException = ex.Message
        End Try

        Return oCheckResult
    End Function

End Module
