Imports System.Data.SqlClient
''' <summary>
''' This module is designed to hold common tables used throughout
''' the application that are expensive to load from a performance
''' perspective. Instead of running data retrieval from ui or business 
''' logic as it becomes needed, it is expected that expensive data be
''' loaded in a background thread with notation here on the population
''' and update operations. Then it is the responsibility of 
''' the consumer (anonymous classes, business logic, or ui) to 
''' synchronize with the background thread and to respond to updates.
''' 
''' This implementation is initially designed to leverage a
''' PB for PX data migration transition, but it seems reasonable 
''' to continue with this model for grabbing the Diagnosis codes
''' linked with the Dx lookup table, but anonymously consumed by the
''' grid control on AM_STS_Notes which helps produce accurate billing
''' for visits.
''' </summary>
Module modExpensiveTables
    ''' <summary>
    ''' Nothing until the first load finishes, so consumers must check for Nothing before use.
    ''' </summary>
    Public g_tblDxCodes As DataTable
    ''' <summary>
    ''' Runs the query on a thread-pool thread so the screen stays responsive. Callers cannot await
    ''' it and learn of completion only by checking g_tblDxCodes.
    ''' </summary>
    Public Async Sub LoadDxCodesAsync()
        Try
        Await Task.Run(Sub()
                           Dim dxCodeTable = New DataTable
                           ' A separate connection is used because this runs off the UI thread.
                           ' Only cnLocal's database name is read, so the load targets the same
                           ' database as the rest of the application.
                           Using sqlcon As New SqlConnection(gloConnectionString)
                               sqlcon.Open()
                               sqlcon.ChangeDatabase(cnLocal.Database)
                               ' No longer filtered to active only as queries 
                               ' vary from current expected values with respect
                               ' to notes that display "all related codes" so
                               ' this "only active" will filter as it loads
                               Using sqlcmd As New SqlCommand("SELECT [QCODE],CONCAT([QCODE],'-',[DESCRIPTION]) AS DESCRIPTION,[ICD_CODE], [EXPIRATION_DATE], [UID] FROM  [DIAGNOSIS] ORDER BY QCODE", sqlcon)
                                   Using reader = sqlcmd.ExecuteReader()
                                       dxCodeTable.Load(reader)
                                   End Using
                               End Using
                           End Using
                           ' Any time we update the table, we should rebind the table and indexes
                           If dxCodeTable.PrimaryKey Is Nothing OrElse dxCodeTable.PrimaryKey.Length = 0 Then
                               ' QCODE as primary key lets consumers look codes up with Rows.Find.
                               ' A duplicate or null QCODE makes setting the key throw.
                               dxCodeTable.PrimaryKey = {dxCodeTable.Columns("QCODE")}
                           End If
                           g_tblDxCodes = dxCodeTable
                       End Sub)
        Catch ex As Exception
            ' The load failed; g_tblDxCodes keeps its previous value.
            System.Diagnostics.Debug.WriteLine(ex.ToString())
        End Try
    End Sub

End Module
