' Builds and saves the user-defined parts of the insurance form. It restores a per-user saved
' layout from FORM_LAYOUTS, creates text and combo editors from CUSTOM_FIELDS rows, fills them
' from the current row of tblIns and writes them back through daIns. It also loads the plans for
' iInsUID into the flxPlans grid and saves them back, updating rows that already carry a UID and
' inserting the rest. LoadCustomFields must run before FillCustomFields or SaveCustomFields,
' because both walk tblCustomFields and find the editors it created by name. iInsUID must be set
' before FillPlans or SavePlans use it.
Imports Phoenix.SharedFunctions
Imports Newtonsoft.Json
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Math
Imports DevExpress.XtraExport
Imports DevExpress.XtraExport.Helpers
Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Serialization
Imports DevExpress.Utils.Svg
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmInsurance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the constructor argument and stays -1 when the caller passes no UID.
    ''' </summary>
    Private iPassedInUID As Integer = -1

    Private blnLoading As Boolean = False
    ''' <summary>
    ''' Key of the insurance record whose plans are read and written; SavePlans also uses it as
    ''' INSURANCE_UID for newly inserted plans.
    ''' </summary>
    Private iInsUID As Integer = -1
    Private sAuditDetails As String = ""

    ''' <summary>
    ''' Set to the UID of the layout row that was last read for the current user.
    ''' </summary>
    Private iCurrentLayoutUID As Integer = -1

    ''' <summary>
    ''' Decides whether editing a custom field enables the Save button.
    ''' </summary>
    Private blnCanSave As Boolean = True
    Private blnUpdateZip As Boolean = False

    Private iDefaultClaimConnection As Integer = -1
    Private iDefaultEligibilityConnection As Integer = -1
    Private iDefaultRealtimeConnection As Integer = -1

    ''' <summary>
    ''' Stores the caller's UID, form and lookup control in form fields after the designer controls
    ''' are built.
    ''' </summary>
    Sub New(Optional iCallingUID As Integer = -1, Optional frmCalling As Form = Nothing, Optional ByRef ctrlCallingControl As phxLookupEdit = Nothing)
        InitializeComponent()

        iPassedInUID = iCallingUID
        frmPassedIn = frmCalling
        ctrlCallingControlPassedIn = ctrlCallingControl

    End Sub

    Private Sub LoadCustomLayout()
        Dim sCurrentXML As String = ""

        ' USERS_ASSIGNED holds user names wrapped in pipes, so the pattern matches a whole name
        ' between two pipes rather than any substring of a longer name.
        Using cmdLayout As New SqlClient.SqlCommand("SELECT UID, XML FROM [FORM_LAYOUTS] WHERE [Layout_Form]='Insurance' and USERS_ASSIGNED LIKE '%|' + @USER + '|%'", cnLocal)
            cmdLayout.Parameters.AddWithValue("@USER", frmMain2.lblCurrentUser.Text)

            Try

                Using readerLayout As SqlClient.SqlDataReader = cmdLayout.ExecuteReader
                    ' When several layouts list the same user, each row overwrites the previous
                    ' one, so the last row read wins.
                    Do While readerLayout.Read
                        iCurrentLayoutUID = CInt(readerLayout(0))
                        sCurrentXML = readerLayout(1).ToString

                    Loop
                End Using

            Catch ex As Exception
                ' After an error sCurrentXML stays empty, so the form keeps its designed layout.
                MsgBox(ex.Message)
            End Try

        End Using

        If sCurrentXML <> "" Then LoadThisXMLLayout(sCurrentXML)

    End Sub

    Private Sub LoadThisXMLLayout(sXML As String)
        Dim sAppDataFolder As String
        Dim sFilePathLayout As String

        ' The layout is staged in the machine-wide application data folder, not the user's
        ' profile.
        sAppDataFolder = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        sFilePathLayout = sAppDataFolder & "\Layout.xml"

        ' Strings of one character or less are ignored and no file is written.
        If sXML.Length > 1 Then

            If Directory.Exists(sAppDataFolder) = False Then
                Directory.CreateDirectory(sAppDataFolder)
            End If

            ' Any leftover file is removed first so that the restore reads only this layout.
            If File.Exists(sFilePathLayout) Then
                File.Delete(sFilePathLayout)
            End If

            If sXML <> "" Then
                File.WriteAllText(sFilePathLayout, sXML)
                ' RestoreLayoutFromXml reads from a file path, so the XML is written to disk,
                ' restored, and the temporary file is then deleted.
                layoutControlInsurance.RestoreLayoutFromXml(sFilePathLayout)
                File.Delete(sFilePathLayout)
            End If

        End If
    End Sub

    Private Sub LoadCustomFields()
        Dim sChoices() As String
        Dim sChoice As String

        ' The table is replaced on each call. If the query fails, the method exits with an empty
        ' table, and the fill and save loops then do nothing.
        tblCustomFields = New DataTable
        Using cmdCustom As New SqlClient.SqlCommand("SELECT * FROM CUSTOM_FIELDS WHERE FORM='INSURANCE'", cnLocal)
            Try

                Using readerCustom As SqlClient.SqlDataReader = cmdCustom.ExecuteReader
                    tblCustomFields.Load(readerCustom)
                End Using

            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

        End Using

        If tblCustomFields.Rows.Count > 0 Then

            For Each rowCustom As DataRow In tblCustomFields.Rows

                Dim lciNew As New DevExpress.XtraLayout.LayoutControlItem
                ' The item created on the line above is discarded and replaced by the one the
                ' layout control adds to itself.
                lciNew = layoutControlInsurance.AddItem

                lciNew.Name = rowCustom("LAYOUT_CONTROL_NAME").ToString
                lciNew.Text = rowCustom("CAPTION").ToString

                ' Only "txt" and "cbo" (in any case) get an editor. Other types leave a layout
                ' item with a caption but no control.
                Select Case rowCustom("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txt As New TextEdit

                        txt.Name = rowCustom("CONTROL_NAME").ToString

                        ' Any typing in a custom field enables saving, unless blnCanSave is False.
                        AddHandler txt.TextChanged, Sub() CustomFieldChanged()

                        ' MAXLENGTH is applied only when it is numeric, so a null or blank value
                        ' leaves the length unlimited.
                        If IsNumeric(rowCustom("MAXLENGTH")) Then txt.Properties.MaxLength = rowCustom("MAXLENGTH")

                        lciNew.Control = txt

                    Case "cbo"

                        Dim cbo As New ComboBoxEdit

                        cbo.Name = rowCustom("CONTROL_NAME").ToString

                        ' The text box is locked, so the user can pick only one of the listed
                        ' items.
                        cbo.Properties.TextEditStyle = TextEditStyles.DisableTextEditor

                        AddHandler cbo.SelectedIndexChanged, Sub() CustomFieldChanged()

                        ' ITEMS is one entry per line. Line feeds are removed and the text is
                        ' split on carriage returns, so "A" CR LF "B" gives two items, A and B. A
                        ' trailing line break adds an empty item.
                        If rowCustom("ITEMS").ToString <> "" Then
                            sChoice = rowCustom("ITEMS").ToString
                            sChoice = sChoice.Replace(Chr(10), "")
                            sChoices = sChoice.Split(Chr(13))

                            cbo.Properties.Items.AddRange(sChoices)

                        End If

                        lciNew.Control = cbo

                End Select

            Next

        End If

    End Sub

    Private Sub CustomFieldChanged()
        ' This handler is attached to every custom editor and only toggles the Save button; the
        ' values are read later by SaveCustomFields.
        cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Copies the tblIns row at iCurrentRow into each custom editor. A field whose column is
    ''' missing from tblIns, or whose control cannot be found, is left untouched.
    ''' </summary>
    Private Sub FillCustomFields()

        If tblCustomFields.Rows.Count > 0 Then
            For Each rowCustom As DataRow In tblCustomFields.Rows
                Select Case rowCustom("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txt As TextEdit = layoutControlInsurance.GetControlByName(rowCustom("CONTROL_NAME").ToString)

                        If txt IsNot Nothing Then
                            If tblIns.Columns.Contains(rowCustom("FIELD").ToString) = True Then
                                txt.Text = tblIns.Rows.Item(iCurrentRow).Item(rowCustom("FIELD").ToString).ToString
                            End If
                        End If

                    Case "cbo"
                        Dim cbo As ComboBoxEdit = layoutControlInsurance.GetControlByName(rowCustom("CONTROL_NAME").ToString)

                        If cbo IsNot Nothing Then
                            If tblIns.Columns.Contains(rowCustom("FIELD").ToString) = True Then
                                ' For nvarchar fields the stored text becomes the combo value. For
                                ' any other datatype the stored number is used as the item index.
                                If rowCustom("DATATYPE").ToString.ToLower.StartsWith("nvar") = True Then
                                    cbo.EditValue = tblIns.Rows.Item(iCurrentRow).Item(rowCustom("FIELD").ToString).ToString
                                Else
                                    If IsNumeric(tblIns.Rows.Item(iCurrentRow).Item(rowCustom("FIELD"))) = True Then
                                        ' A stored index is applied only if it is below the item
                                        ' count. For example, 2 with five items selects the third
                                        ' item, while 7 with three items leaves the current
                                        ' selection unchanged.
                                        If cbo.Properties.Items.Count > tblIns.Rows.Item(iCurrentRow).Item(rowCustom("FIELD")) Then
                                            cbo.SelectedIndex = tblIns.Rows.Item(iCurrentRow).Item(rowCustom("FIELD"))
                                        End If
                                    End If
                                End If
                            End If
                        End If

                End Select

            Next


        End If

    End Sub

    Private Sub FillPlans()

        ' The grid is cleared first, so each call shows only the plans currently in the database.
        flxPlans.Rows.Clear()

        Using cmdPlans As New SqlClient.SqlCommand("SELECT * FROM INSURANCE_PLANS WHERE INSURANCE_UID = @INSUID ORDER BY NAME", cnLocal)

            cmdPlans.Parameters.AddWithValue("@INSUID", iInsUID)

            Try
                Using readerPlans As SqlClient.SqlDataReader = cmdPlans.ExecuteReader
                    Do While readerPlans.Read
                        Dim rowAdd As New DataGridViewRow
                        Dim iProvCount As Integer

                        rowAdd.CreateCells(flxPlans)

                        rowAdd.Cells(colPlanName.Index).Value = readerPlans("Name").ToString
                        rowAdd.Cells(colPlanUID.Index).Value = readerPlans("UID").ToString
                        ' The raw PARTICIPATING value is kept in its own column so that SavePlans
                        ' writes it back unchanged, while the display column shows a summary.
                        rowAdd.Cells(colPlanProviderUIDs.Index).Value = readerPlans("PARTICIPATING").ToString

                        Select Case readerPlans("PARTICIPATING").ToString
                            Case "ALL"
                                rowAdd.Cells(colPlanParticipating.Index).Value = "All"
                            Case "NONE"
                                rowAdd.Cells(colPlanParticipating.Index).Value = "None"
                            Case Else
                                ' A pipe-separated list of provider UIDs is shown as a count. For
                                ' example, "12|15|20" splits into 3 parts and is shown as "3
                                ' Providers", and a single provider's bare "12" as "1 Provider".
                                If readerPlans("PARTICIPATING").ToString.Contains("|") = True Or IsNumeric(readerPlans("PARTICIPATING")) Then
                                    Dim arrUIDs() As String = readerPlans("PARTICIPATING").ToString.Split("|")
                                    iProvCount = UBound(arrUIDs) + 1

                                    If iProvCount = 1 Then
                                        rowAdd.Cells(colPlanParticipating.Index).Value = "1 Provider"
                                    Else
                                        rowAdd.Cells(colPlanParticipating.Index).Value = iProvCount & " Providers"
                                    End If
                                Else
                                    ' Any other value that has no pipe and is not numeric is
                                    ' displayed as "All".
                                    rowAdd.Cells(colPlanParticipating.Index).Value = "All"
                                End If

                        End Select

                        flxPlans.Rows.AddRange(New DataGridViewRow() {rowAdd})

                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using

        ' The participating-providers item is hidden after every refill, including when no plans
        ' are loaded.
        lciPlanParticipatingProviders.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

    End Sub

    ''' <summary>
    ''' Each editor's value goes through UpdateInsuranceField, and then daIns.Update writes tblIns
    ''' once. Nothing is saved when no custom fields are defined.
    ''' </summary>
    Private Sub SaveCustomFields()

        If tblCustomFields.Rows.Count > 0 Then

            For Each rowCustom As DataRow In tblCustomFields.Rows
                Select Case rowCustom("CONTROL_TYPE").ToString.ToLower
                    Case "txt"
                        Dim txt As TextEdit = layoutControlInsurance.GetControlByName(rowCustom("CONTROL_NAME").ToString)

                        If txt IsNot Nothing Then
                            If tblIns.Columns.Contains(rowCustom("FIELD").ToString) = True Then
                                UpdateInsuranceField(rowCustom("FIELD").ToString, txt.Text)
                            End If
                        End If

                    Case "cbo"
                        Dim cbo As ComboBoxEdit = layoutControlInsurance.GetControlByName(rowCustom("CONTROL_NAME").ToString)

                        If cbo IsNot Nothing Then
                            If tblIns.Columns.Contains(rowCustom("FIELD").ToString) = True Then
                                ' This mirrors FillCustomFields: nvarchar fields save the combo
                                ' text, and other fields save the item index, which is "-1" when
                                ' nothing is selected.
                                If rowCustom("DATATYPE").ToString.ToLower.StartsWith("nvar") = True Then
                                    UpdateInsuranceField(rowCustom("FIELD").ToString, cbo.Text)
                                Else
                                    UpdateInsuranceField(rowCustom("FIELD").ToString, CStr(cbo.SelectedIndex))
                                End If
                            End If
                        End If

                End Select
            Next

            daIns.Update(tblIns)

        End If
    End Sub

    ''' <summary>
    ''' Writes every grid row to INSURANCE_PLANS. A row with a numeric UID is updated, and any other
    ''' row is inserted and then given its new UID.
    ''' </summary>
    Private Sub SavePlans()
        Dim iRow As Integer

        If flxPlans.RowCount > 0 Then
            For iRow = 0 To flxPlans.RowCount - 1
                ' The grid's blank placeholder row for new entries is skipped.
                If flxPlans.Rows(iRow).IsNewRow = False Then
                    If IsNumeric(flxPlans.Rows(iRow).Cells(colPlanUID.Index).Value) = True Then

                        Using cmdSavePlan As New SqlClient.SqlCommand("UPDATE [INSURANCE_PLANS] SET [NAME] = @NAME,[PARTICIPATING] = @PARTICIPATING WHERE UID=@UID", cnLocal)
                            cmdSavePlan.Parameters.AddWithValue("@NAME", Convert.ToString(flxPlans.Rows(iRow).Cells(colPlanName.Index).Value))
                            cmdSavePlan.Parameters.AddWithValue("@PARTICIPATING", Convert.ToString(flxPlans.Rows(iRow).Cells(colPlanProviderUIDs.Index).Value))
                            cmdSavePlan.Parameters.AddWithValue("@UID", flxPlans.Rows(iRow).Cells(colPlanUID.Index).Value)

                            Try
                                cmdSavePlan.ExecuteNonQuery()
                            Catch ex As Exception
                                ' An error on one plan is shown, and the loop goes on to the
                                ' remaining rows.
                                MsgBox(ex.Message)
                            End Try
                        End Using

                    Else

                        ' SELECT @@IDENTITY returns the key of the inserted plan.
                        Using cmdSavePlan As New SqlClient.SqlCommand("INSERT INTO [INSURANCE_PLANS] ([INSURANCE_UID],[NAME],[PARTICIPATING]) VALUES (@INSURANCE_UID, @NAME, @PARTICIPATING); SELECT @@IDENTITY", cnLocal)
                            cmdSavePlan.Parameters.AddWithValue("@INSURANCE_UID", iInsUID)
                            cmdSavePlan.Parameters.AddWithValue("@NAME", Convert.ToString(flxPlans.Rows(iRow).Cells(colPlanName.Index).Value))
                            cmdSavePlan.Parameters.AddWithValue("@PARTICIPATING", Convert.ToString(flxPlans.Rows(iRow).Cells(colPlanProviderUIDs.Index).Value))

                            Try
                                ' Writing the new key into the row makes a later save update this
                                ' plan instead of inserting it a second time. If the insert fails,
                                ' the UID cell stays as it was.
                                flxPlans.Rows(iRow).Cells(colPlanUID.Index).Value = cmdSavePlan.ExecuteScalar
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End Using
                    End If
                End If
            Next
        End If

    End Sub

End Class
