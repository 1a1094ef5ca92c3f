' Adds the guarantor form's per-user screen layout and its database-defined extra fields.
' LoadCustomLayout finds the saved layout XML for the current user and hands it to
' LoadThisXMLLayout, which restores layoutControlMain through a temporary file. LoadCustomFields
' reads CUSTOM_FIELDS into tblCustomFields and adds one text or combo editor per row.
' FillCustomFields and SaveCustomFields walk that same table to copy values between those editors
' and tblGuarantor's current row, so LoadCustomFields must run before either of them.
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid.Columns
Imports PxQEngine
Imports System.IO
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils

Partial Public Class frmGuarantor
    Inherits System.Windows.Forms.Form

    Dim blnLoading As Boolean = False
    Dim iGuarantorUID As Int32 = -1
    Dim sAuditDetails As String = ""
    Dim iCurrentLayoutUID As Int32 = -1
    Dim blnCanSave As Boolean = True
    Dim blnUpdateZip As Boolean = False

    ''' <summary>
    ''' Caller-supplied values captured by the constructor; -1 and empty strings mean the caller
    ''' passed nothing.
    ''' </summary>
    Dim iPassedInUID As Int32 = -1
    Dim sLastNamePassedIn As String = ""
    Dim sAddressPassedIn As String = ""
    Dim sZipPassedIn As String = ""

    ''' <summary>
    ''' Only stores its arguments after InitializeComponent; nothing is loaded here.
    ''' </summary>
    Public Sub New(Optional ByVal iCallingUID As Integer = -1, _
                   Optional ByVal frmCalling As Form = Nothing, _
            Optional ByRef ctrlCallingControl As phxLookupEdit = Nothing, _
            Optional ByVal sLastName As String = "", _
            Optional ByVal sAddress As String = "", _
            Optional ByVal sZip As String = "")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iPassedInUID = iCallingUID
        frmPassedIn = frmCalling
        ctrlCallingControlPassedIn = ctrlCallingControl
        sLastNamePassedIn = sLastName
        sAddressPassedIn = sAddress
        sZipPassedIn = sZip

    End Sub

    Private Sub LoadCustomLayout()
        Dim sXML As String = ""

        ' USERS_ASSIGNED holds pipe-delimited user names, so for user "ann" the pattern '%|ann|%'
        ' matches "|bob|ann|" but not "|joann|".
        Using cmd As SqlClient.SqlCommand = _
               New SqlClient.SqlCommand("SELECT UID, XML FROM [FORM_LAYOUTS] WHERE [Layout_Form]='Guarantor' and USERS_ASSIGNED LIKE '%|' + @User + '|%'", cnLocal)
            cmd.Parameters.AddWithValue("@User", frmMain2.lblCurrentUser.Text)
            Try
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader

                    ' When several layouts match, the last row read wins for both the UID and the
                    ' XML.
                    While dr.Read
                        iCurrentLayoutUID = dr(0)
                        sXML = dr(1).ToString
                    End While

                End Using
            Catch ex As Exception
                ' After an error sXML stays empty, so the form keeps its designed layout.
                MsgBox(ex.Message)
            End Try

        End Using

        If Not sXML = "" Then LoadThisXMLLayout(sXML)
    End Sub

    ''' <summary>
    ''' Gets the layout onto the control by way of a file path, using Layout.xml under the common
    ''' application data folder as a scratch file.
    ''' </summary>
    Private Sub LoadThisXMLLayout(ByVal sXML As String)
        Dim sDirectory As String = EndingSlash(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        Dim sFilePath As String = sDirectory & "\" & "Layout.xml"

        ' A one-character string is treated like an empty one and skipped.
        If sXML.Length > 1 Then
            If Not System.IO.Directory.Exists(sDirectory) Then
                System.IO.Directory.CreateDirectory(sDirectory)
            End If

            ' Any leftover file is removed before the new XML is written.
            If System.IO.File.Exists(sFilePath) Then
                System.IO.File.Delete(sFilePath)
            End If

            If Not sXML = "" Then
                System.IO.File.WriteAllText(sFilePath, sXML)
                layoutControlMain.RestoreLayoutFromXml(sFilePath)

                'clean up temp file here
                IO.File.Delete(sFilePath)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one layout item per CUSTOM_FIELDS row. On a query error the message is shown and no
    ''' items are added.
    ''' </summary>
    Private Sub LoadCustomFields()
        Dim sQuery As String
        tblCustomFields = New DataTable
        Dim sArray() As String
        Dim sItemList As String

        sQuery = "SELECT * FROM CUSTOM_FIELDS WHERE FORM='ADDRESS'"
        Using cmd As SqlClient.SqlCommand = _
       New SqlClient.SqlCommand(sQuery, cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    tblCustomFields.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        If tblCustomFields.Rows.Count > 0 Then
            For Each dr As DataRow In tblCustomFields.Rows
                Dim lciCustomField As New LayoutControlItem

                ' The editor's CONTROL_NAME, not the item's LAYOUT_CONTROL_NAME, is what
                ' FillCustomFields and SaveCustomFields look up later.
                lciCustomField = layoutControlMain.AddItem()
                lciCustomField.Name = dr("LAYOUT_CONTROL_NAME").ToString
                lciCustomField.Text = dr("CAPTION").ToString

                ' A CONTROL_TYPE other than txt or cbo leaves the item with its caption and no
                ' editor.
                Select Case dr("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txtCustomField As New DevExpress.XtraEditors.TextEdit
                        txtCustomField.Name = dr("CONTROL_NAME").ToString
                        AddHandler txtCustomField.TextChanged, AddressOf CustomFieldChanged
                        ' A null or non-numeric MAXLENGTH leaves the editor's default length.
                        If IsNumeric(dr("MAXLENGTH")) Then txtCustomField.Properties.MaxLength = dr("MAXLENGTH")
                        lciCustomField.Control = txtCustomField

                    Case "cbo"
                        Dim cboCustomField As New DevExpress.XtraEditors.ComboBoxEdit
                        cboCustomField.Name = dr("CONTROL_NAME").ToString
                        ' With the text editor hidden the user can only pick a listed item, so
                        ' Text is one of ITEMS or empty.
                        cboCustomField.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
                        AddHandler cboCustomField.SelectedIndexChanged, AddressOf CustomFieldChanged

                        If Not dr("ITEMS").ToString = "" Then
                            sItemList = dr("ITEMS").ToString
                            ' ITEMS holds one entry per line. Dropping LF and splitting on CR
                            ' turns "Yes" CRLF "No" into {"Yes", "No"}, but LF-only breaks would
                            ' join the entries.
                            sItemList = sItemList.Replace(vbLf, "")
                            sArray = sItemList.Split(Chr(13))

                            cboCustomField.Properties.Items.AddRange(sArray)
                        End If

                        lciCustomField.Control = cboCustomField

                End Select
            Next
        End If

    End Sub
    ''' <summary>
    ''' Both editor events are wired here without arguments. Save is re-enabled only when blnCanSave
    ''' allows it.
    ''' </summary>
    Private Sub CustomFieldChanged()
        cmdSave.Enabled = blnCanSave
    End Sub
    ''' <summary>
    ''' Copies values from row iCurrentRow of tblGuarantor into the editors. A field is skipped when
    ''' its editor isn't found or its FIELD column is missing.
    ''' </summary>
    Private Sub FillCustomFields()
        If tblCustomFields.Rows.Count > 0 Then
            For Each dr As DataRow In tblCustomFields.Rows
                Select Case dr("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txtCustomField As DevExpress.XtraEditors.TextEdit = layoutControlMain.GetControlByName(dr("CONTROL_NAME").ToString)
                        If Not txtCustomField Is Nothing Then
                            If tblGuarantor.Columns.Contains(dr("FIELD").ToString) Then
                                txtCustomField.Text = tblGuarantor.Rows(iCurrentRow).Item(dr("FIELD").ToString).ToString
                            End If
                        End If

                    Case "cbo"
                        Dim cboCustomField As DevExpress.XtraEditors.ComboBoxEdit = layoutControlMain.GetControlByName(dr("CONTROL_NAME").ToString)
                        If Not cboCustomField Is Nothing Then
                            If tblGuarantor.Columns.Contains(dr("FIELD").ToString) Then
                                ' An nvar* DATATYPE stores the item text; any other type stores
                                ' the item's position in the list.
                                If dr("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    cboCustomField.SelectedItem = tblGuarantor.Rows(iCurrentRow).Item(dr("FIELD").ToString).ToString
                                Else
                                    If IsNumeric(tblGuarantor.Rows(iCurrentRow).Item(dr("FIELD"))) Then
                                        ' A stored index is used only when it is in range: 2 with
                                        ' three items selects the third, while 3 with three items
                                        ' leaves the selection unchanged.
                                        If cboCustomField.Properties.Items.Count > tblGuarantor.Rows(iCurrentRow).Item(dr("FIELD")) Then
                                            cboCustomField.SelectedIndex = tblGuarantor.Rows(iCurrentRow).Item(dr("FIELD"))
                                        End If
                                    End If
                                End If
                            End If
                        End If

                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reverses FillCustomFields, passing each editor's value to UpdateField with the same nvar
    ''' rule.
    ''' </summary>
    Private Sub SaveCustomFields()
        If tblCustomFields.Rows.Count > 0 Then
            For Each dr As DataRow In tblCustomFields.Rows
                Select Case dr("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txtCustomField As DevExpress.XtraEditors.TextEdit = layoutControlMain.GetControlByName(dr("CONTROL_NAME").ToString)
                        If Not txtCustomField Is Nothing Then
                            If tblGuarantor.Columns.Contains(dr("FIELD").ToString) Then
                                UpdateField(dr("FIELD").ToString, txtCustomField.Text)
                            End If
                        End If

                    Case "cbo"
                        Dim cboCustomField As DevExpress.XtraEditors.ComboBoxEdit = layoutControlMain.GetControlByName(dr("CONTROL_NAME").ToString)
                        If Not cboCustomField Is Nothing Then
                            If tblGuarantor.Columns.Contains(dr("FIELD").ToString) Then
                                If dr("DATATYPE").ToString.ToLower.StartsWith("nvar") Then
                                    UpdateField(dr("FIELD").ToString, cboCustomField.Text)
                                Else
                                    ' With nothing selected, SelectedIndex is -1, and that is the
                                    ' value passed on.
                                    UpdateField(dr("FIELD").ToString, cboCustomField.SelectedIndex)
                                End If
                            End If
                        End If

                End Select
            Next


            ' The write goes through daGuarantor only when custom fields exist; with none defined,
            ' nothing is written here.
            daGuarantor.Update(tblGuarantor)
        End If
    End Sub
End Class
