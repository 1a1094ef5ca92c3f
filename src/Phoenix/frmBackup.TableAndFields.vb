' Declares the backup form's table name, display name, query text and shared state fields, all
' aimed at the BACKUP_JOBS table.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBackup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Const conTableName As String = "BACKUP_JOBS"
    Const conFreindlyName As String = "Backup Job List"

    ' # database variables

    Private cmdBuilder As SqlClient.SqlCommandBuilder


    Dim blnDontUpdateAgain As Boolean

    Dim asBackupErrors() As String

    'current run ID
    Dim iRunID As Integer

    ''' <summary>
    ''' Names the same table as conTableName, so both must change together.
    ''' </summary>
    Const conSQL As String = "SELECT * FROM BACKUP_JOBS"

    ''' <summary>
    ''' The leading space lets this be appended straight onto conSQL.
    ''' </summary>
    Const conSQLOrderBy As String = " ORDER BY UID"

End Class
