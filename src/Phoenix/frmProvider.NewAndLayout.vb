' Holds the provider form's state and the calling context captured by the constructor, and applies
' the current user's saved layout from the FORM_LAYOUTS table when one is found.
Partial Public Class frmProvider
    Inherits System.Windows.Forms.Form

    Private blnLoading As Boolean = False
    Private iProviderUID As Integer = -1
    Private sAuditDetails As String = ""
    Private iCurrentLayoutUID As Integer = -1
    Private blnCanSave As Boolean = True
    Private blnUpdateZip As Boolean = False

#Region "Passed In"

    Private iPassedInUID As Integer = -1
    ''' <summary>
    ''' -2 means no grid row handle was passed; IsGridQuickAdd checks for values above -2.
    ''' </summary>
    Private iRowHandlePassedIn As Integer = -2
#End Region

#Region "Grid Statics"
    Private Function IsGridQuickAdd() As Boolean
        ' True only when no record UID was passed but a row handle was, e.g. UID -1 with handle 0.
        Return iPassedInUID = -1 AndAlso
           iRowHandlePassedIn > -2
    End Function

#End Region

    Public Sub New(Optional iCallingUID As Integer = (-1),
               Optional frmCalling As System.Windows.Forms.Form = Nothing,
               Optional ByRef ctrlCallingControl As phxLookupEdit = Nothing,
               Optional iRowHandle As Integer = -2)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.iPassedInUID = iCallingUID
        Me.frmPassedIn = frmCalling
        Me.ctrlCallingControlPassedIn = ctrlCallingControl
        Me.iRowHandlePassedIn = iRowHandle

    End Sub

    Private Sub LoadCustomLayout()
        Dim sXML As String = ""
        ' Matches the user name between pipes in USERS_ASSIGNED, so "|ann|bob|" matches "bob".
        Using cmdTemp As New SqlClient.SqlCommand("SELECT UID, XML FROM [FORM_LAYOUTS] WHERE [Layout_Form]='PROVIDER' and USERS_ASSIGNED LIKE '%|' + @CurrentUser + '|%'", cnLocal)
            cmdTemp.Parameters.AddWithValue("@CurrentUser", frmMain2.lblCurrentUser.Text)
            Try
                Using tmpReader As SqlClient.SqlDataReader = cmdTemp.ExecuteReader
                    ' When several rows match, the last row read supplies both the UID and the
                    ' XML.
                    While tmpReader.Read
                        iCurrentLayoutUID = tmpReader.Item(0)
                        sXML = tmpReader.Item(1).ToString
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        ' An empty result leaves the form's existing layout unchanged.
        If sXML <> "" Then LoadThisXMLLayout(sXML)
    End Sub
End Class
