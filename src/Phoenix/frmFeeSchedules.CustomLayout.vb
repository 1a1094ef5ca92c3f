' Restores the fee schedule form's layout control from XML saved in the FORM_LAYOUTS table for the
' current user. LoadCustomLayout queries the matching rows, keeps the UID and XML of the last row
' read, and passes non-empty XML to LoadThisXMLLayout. That method writes the XML to a temporary
' Layout.xml under the common application data folder, restores the layout from that file, then
' deletes it. The constructor stores the caller's UID and form.
Partial Public Class frmFeeSchedules
    Inherits System.Windows.Forms.Form

    Dim iPassedInUID As Integer = -1

    Dim blnLoading As Boolean = False
    Dim iCodeUID As Integer = -1
    Dim iDateUID As Integer = -1
    Dim iFSUID As Integer = -1
    Dim sAuditDetails As String = ""

    ''' <summary>
    ''' Stays -1 when no layout row matches the current user; otherwise it holds the UID of the last
    ''' row read.
    ''' </summary>
    Dim iCurrentLayoutUID As Integer = -1
    Dim blnCanSave As Boolean = True

    Dim blnUpdateZip As Boolean = False
    Dim iSelectedFSRow As Integer = -1

    Public Sub New(Optional ByVal iCallingUID As Integer = -1, Optional ByVal frmCalling As Form = Nothing)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iPassedInUID = iCallingUID
        frmPassedIn = frmCalling

    End Sub

    Private Sub LoadCustomLayout()

        Dim xmlData As String = ""
        ' The user name must appear between pipes in USERS_ASSIGNED, so "user1" matches
        ' "|admin|user1|" but not "|user10|".
        Using sqlComm As New SqlClient.SqlCommand("SELECT UID, XML FROM [FORM_LAYOUTS] WHERE [Layout_Form]='FEE_SCHEDULE' and USERS_ASSIGNED LIKE '%|' + @CurrentUser + '|%'", cnLocal)
            sqlComm.Parameters.AddWithValue("@CurrentUser", frmMain2.lblCurrentUser.Text)
            Try
                Using sqlRead = sqlComm.ExecuteReader
                    While sqlRead.Read
                        iCurrentLayoutUID = CInt(sqlRead.Item(0))
                        xmlData = sqlRead.Item(1).ToString
                    End While
                End Using
            Catch ex As Exception
                ' After a query failure xmlData stays empty, so no layout is restored.
                MsgBox(ex.Message)
            End Try
        End Using

        If xmlData <> "" Then
            LoadThisXMLLayout(xmlData)
        End If

    End Sub


    Private Sub LoadThisXMLLayout(ByVal sXML As String)

        Dim DESTINATION_FOLDER As String = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        Dim DESTINATION_LAYOUT As String = DESTINATION_FOLDER & "\Layout.xml"

        If sXML.Length > 1 Then

            If IO.Directory.Exists(DESTINATION_FOLDER) = False Then
                IO.Directory.CreateDirectory(DESTINATION_FOLDER)
            End If

            If IO.File.Exists(DESTINATION_LAYOUT) Then
                IO.File.Delete(DESTINATION_LAYOUT)
            End If

            If sXML <> "" Then
                ' The layout control restores from a file path, so the XML is written to disk
                ' first and deleted right after.
                IO.File.WriteAllText(DESTINATION_LAYOUT, sXML)

                'RESTORE LAYOUT
                Me.LayoutControlFeeSchedules.RestoreLayoutFromXml(DESTINATION_LAYOUT)

                'DELETE FILE
                IO.File.Delete(DESTINATION_LAYOUT)
            End If

        End If


    End Sub


End Class
