' Loads one backup log record, picked by the global gloFormLoadModifier, and shows its log and
' error texts in two rich text boxes under a description label. Each "Error" in the log is
' highlighted red, and cboShow switches which box fills the form.
Imports System.Data.SqlClient

Public Class frmViewBackupLogs

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 1 shows the errors and any other index shows the log. The hidden box is undocked first
    ''' so its Left can move it off-screen, and the shown box is docked to fill.
    ''' </summary>
    Private Sub cboShow_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboShow.SelectedIndexChanged

        If Me.cboShow.SelectedIndex = 1 Then
            rtbLog.Dock = DockStyle.None
            rtbLog.Left = -1333
            rtbErrors.Left = 0
            rtbErrors.Dock = DockStyle.Fill
        Else
            rtbErrors.Dock = DockStyle.None
            rtbErrors.Left = -1333
            rtbLog.Left = 0
            rtbLog.Dock = DockStyle.Fill
        End If

    End Sub

    Private Sub frmViewBackupLogs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim bckDesc As String = ""
        ' With no record key the form closes before any query runs.
        If gloFormLoadModifier = "" Then
            Me.Close()
            Exit Sub
        End If
        Using command As New SqlCommand("SELECT Backup_Logs.*, Backup_Jobs.Description, Backup_Jobs.BackupType FROM Backup_Logs LEFT OUTER JOIN Backup_Jobs ON Backup_Logs.Backup_UID = Backup_Jobs.UID WHERE Backup_Logs.UID=@UID", cnLocal)
            command.Parameters.AddWithValue("@UID", gloFormLoadModifier)
            Try
                Using dr As SqlDataReader = command.ExecuteReader
                    ' An unknown UID closes the form with no message.
                    If Not dr.HasRows Then
                        Me.Close()
                        Exit Sub
                    End If
                    dr.Read()
                    rtbErrors.Text = dr("Error_Log").ToString
                    rtbLog.Text = dr("Backup_Log").ToString
                    ' Only "A" counts as automatic; any other value, including empty, is labelled
                    ' manual.
                    If dr("Backup_Run_Method").ToString = "A" Then
                        bckDesc = "Automatic Backup "
                    Else
                        bckDesc = "Manual Backup "
                    End If
                    bckDesc = bckDesc & "'" & dr("Description").ToString & "' run on " & dr("Backup_Run_Date") & " from " & dr("Backup_Run_CPU").ToString

                    lblBackupDescription.Text = bckDesc
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Me.Close()
                Exit Sub
            End Try
        End Using

        ' Find returns -1 when there is no match, which ends the loop. Each new search starts one
        ' character past the last match, so every occurrence is highlighted once.
        Dim index As Integer = rtbLog.Find("Error")
        While index >= 0

            ' Select the text found.
            rtbLog.SelectionStart = index
            rtbLog.SelectionLength = 5
            rtbLog.SelectionBackColor = Color.Red
            ' Find the location of the specified text starting from the index.
            index = rtbLog.Find("Error", index + 1, RichTextBoxFinds.None)

        End While

        ' This comes after loading so the log box is the one shown, through SelectedIndexChanged
        ' when the selection changes.
        cboShow.SelectedIndex = 0
    End Sub
End Class
