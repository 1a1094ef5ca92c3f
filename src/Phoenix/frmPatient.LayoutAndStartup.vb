' Runs the patient form's deferred startup and its layout and editing helpers. When tmrGo ticks,
' the startup reads preferences and fills picklists and lookups. It then loads PATIENT into
' tblPatient through daPatient and chooses quick-add, single-patient or browse mode. The layout
' menu handlers pass XML between LayoutControlPatients, a file under common application data, the
' FORM_LAYOUTS table and the frmLayouts dialog. The selected layout UID comes back through this
' form's Tag. Other handlers reorder grid rows by swapping SORT_ORDER, build controls from
' CUSTOM_UI rows, and keep claim-date qualifiers in step with the date type through the parallel
' lists lstDateTypes and lstDateQualifers.
Imports DevExpress.Spreadsheet
Imports DevExpress.Utils
Imports DevExpress.Utils.Filtering
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraRichEdit.Export
Imports DevExpress.XtraTab
Imports System.Data.SqlClient

Partial Public Class frmPatient
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swaps the SORT_ORDER values of the focused row and the row iDirection handles away, then
    ''' moves focus to that row. For example, focused handle 2 with iDirection -1 swaps with handle
    ''' 1. Rows are not moved here. The new order only shows once the view is refreshed and sorted
    ''' on SORT_ORDER.
    ''' </summary>
    Private Sub MoveRow(ByVal iDirection As Integer, ByRef viewToMove As GridView)

        Dim iRowHandle = viewToMove.FocusedRowHandle

        ' A negative handle means no data row is focused, so there is nothing to swap.
        If iRowHandle < 0 Then
            Exit Sub
        End If

        ' iDirection is added as is, so -1 targets the row above, +1 the row below, and larger
        ' values reach further.
        Dim iRowHandleToSwap = iRowHandle + iDirection

        If iRowHandleToSwap < 0 Then
            'can't go down so we are done!
            Exit Sub
        End If

        ' With 5 rows, focused handle 4 and iDirection +1 give 5, which is past the last handle.
        If iRowHandleToSwap >= viewToMove.RowCount Then
            'can't go up so we are done!
            Exit Sub
        End If

        Dim rowToMove As DataRow = viewToMove.GetDataRow(iRowHandle)
        Dim rowToSwap As DataRow = viewToMove.GetDataRow(iRowHandleToSwap)

        ' Only SORT_ORDER changes. iTemp holds the first value so the two rows can exchange
        ' values.
        Dim iTemp = rowToMove("SORT_ORDER")
        rowToMove("SORT_ORDER") = rowToSwap("SORT_ORDER")
        rowToSwap("SORT_ORDER") = iTemp

        ' Focus follows the moved record, so repeated calls keep moving the same row.
        viewToMove.FocusedRowHandle = iRowHandleToSwap

        'grid must be refreshed after this sub is done...

    End Sub
    ''' <summary>
    ''' Header buttons are matched by position and by reference. The first button adds an insurance
    ''' group with False, the third adds one with True, and the second does nothing here. Reordering
    ''' the buttons therefore changes what each one does.
    ''' </summary>
    Private Sub lcgInsuranceHeader_CustomButtonClick(sender As Object, e As BaseButtonEventArgs)

        If e.Button Is CType(sender, LayoutControlGroup).CustomHeaderButtons(0) Then
            AddInsuranceLayoutGroupUI(CType(sender, LayoutControlGroup), False)
            Return
        End If

        If e.Button Is CType(sender, LayoutControlGroup).CustomHeaderButtons(1) Then Return

        If e.Button Is CType(sender, LayoutControlGroup).CustomHeaderButtons(2) Then
            AddInsuranceLayoutGroupUI(CType(sender, LayoutControlGroup), True)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Walks the control tree depth first and appends to the form-level lstFields and lstTags,
    ''' which the caller must create beforehand. lstTags gets one entry per control, with an empty
    ''' string for untagged controls. lstFields gets names only for tagged controls, so the two
    ''' counts differ whenever any control has no Tag.
    ''' </summary>
    Private Sub GetControlNamesAndTags(ByRef ctrlParent As Control)

        For Each ctrl As Control In ctrlParent.Controls
            If ctrl.Tag IsNot Nothing Then

                lstFields.Add(ctrl.Name.ToString)
                lstTags.Add(ctrl.Tag.ToString)

            Else

                lstTags.Add("")

            End If
            ' A container's own entry is added before its children's entries.
            If ctrl.HasChildren Then GetControlNamesAndTags(ctrl)
        Next

    End Sub


    ''' <summary>
    ''' Adds an expanded top-level group to accSections. GroupName becomes the element's Name and
    ''' Grouptext its visible caption.
    ''' </summary>
    Public Sub AddNewGroup(ByVal GroupName As String, ByVal Grouptext As String)

        Dim e As New AccordionControlElement() With {.Style = ElementStyle.Group}
        e.Name = GroupName
        e.Expanded = True
        e.Text = Grouptext
        accSections.Elements.Add(e)

    End Sub

    ''' <summary>
    ''' The new item is added under the element passed as GroupName and is given only display text,
    ''' no Name.
    ''' </summary>
    Public Sub AddNewItem(ByVal GroupName As AccordionControlElement, ByVal ElementText As String)

        Dim element2 As New AccordionControlElement() With {.Style = ElementStyle.Item}
        element2.Text = ElementText
        GroupName.Elements.Add(element2)
    End Sub

    Private Sub cmdSaveLayout_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Saves the current layout to Layout.xml, reads the file back as text, and opens frmLayouts in
    ''' Save mode with the current layout UID and that XML. The file serves only as a way to get the
    ''' layout as a string.
    ''' </summary>
    Private Sub mnuSaveLayout_Click(sender As Object, e As EventArgs) Handles mnuSaveLayout.Click

        Dim strFolder As String
        Dim strFile As String
        Dim strContent As String = ""

        strFolder = EndingSlash(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)) & "SELRABEX\Phoenix"
        strFile = strFolder & "\Layout.xml"
        strContent = ""

        If Not System.IO.Directory.Exists(strFolder) Then System.IO.Directory.CreateDirectory(strFolder)
        ' Any earlier file is removed first so that the text read back is only this save's output.
        If System.IO.File.Exists(strFile) Then System.IO.File.Delete(strFile)

        Me.LayoutControlPatients.SaveLayoutToXml(strFile)

        strContent = System.IO.File.ReadAllText(strFile)

        frmLayouts.InitializeValues("Save", Me, iCurrentLayoutUID, strContent)
        frmLayouts.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens frmLayouts in Load mode. After OK, the chosen UID is read from this form's Tag. Cancel
    ''' or a non-numeric Tag leaves -1, and then nothing is loaded.
    ''' </summary>
    Private Sub mnuLoadLayout_Click(sender As Object, e As EventArgs) Handles mnuLoadLayout.Click

        Dim iLayoutUID As Integer = -1
        Dim strLayout As String = ""

        frmLayouts.InitializeValues("Load", Me, -1, "")
        If frmLayouts.ShowDialog() = DialogResult.OK Then
            If IsNumeric(Me.Tag) Then
                iLayoutUID = CType(Me.Tag, Integer)
            End If
        End If

        If iLayoutUID > -1 Then

            ' The UID is recorded before the query so that a later save passes this layout's UID
            ' to the dialog.
            iCurrentLayoutUID = iLayoutUID

            Using cmd As New SqlCommand("SELECT XML FROM FORM_LAYOUTS WHERE UID = @UID;", cnLocal)
                cmd.Parameters.AddWithValue("@UID", iLayoutUID)
                Try
                    Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                        ' If several rows match, the last one wins. If no row matches or the query
                        ' fails, strLayout stays empty and is still passed to LoadThisXMLLayout.
                        Do While dr.Read()
                            strLayout = dr.Item(0)
                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Using
            LoadThisXMLLayout(strLayout)

        End If
    End Sub

    ''' <summary>
    ''' Adds a copy of lcgDemographics below it, built from the DEFAULT patient rows for that group
    ''' in CUSTOM_UI, in RECURSION_LEVEL then DISPLAYORDER order. Each row supplies an item's name,
    ''' size, position and control type. Item and control names get a "_1" suffix so they do not
    ''' collide with the originals.
    ''' </summary>
    Private Sub CreateNewLCGToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Dim x As Integer = 0
        Dim lcgNew As LayoutControlGroup

        ' InsertType.Bottom places the new group directly under lcgDemographics in the same
        ' parent.
        lcgNew = CType(lcgDemographics.Parent.AddGroup(lcgDemographics, DevExpress.XtraLayout.Utils.InsertType.Bottom), LayoutControlGroup)
        lcgNew.BeginInit()
        lcgNew.Name = "lcgDemographics1"

        Using cmd As New SqlCommand("SELECT * FROM CUSTOM_UI WHERE UINAME = 'DEFAULT' AND SCREEN = 'PATIENT' and LCGNAME = 'lcgDemographics' ORDER BY RECURSION_LEVEL, DISPLAYORDER;", cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    Do While dr.Read()

                        Dim lciNew As New LayoutControlItem
                        Dim newSize As Size

                        lciNew.BeginInit()
                        lciNew.Name = dr("NAME").ToString + "_1"
                        ' Convert.ToInt16 throws for values above 32767. The exception is caught
                        ' outside the loop, so every row after it is skipped.
                        newSize.Height = Convert.ToInt16(dr("HEIGHT"))
                        newSize.Width = Convert.ToInt16(dr("WIDTH"))
                        lciNew.Size = newSize
                        lciNew.X = Convert.ToInt16(dr("X"))
                        lciNew.Y = Convert.ToInt16(dr("Y"))

                        ' Types are matched by the end of the stored name, so qualified type names
                        ' also match. A row whose type matches none of these branches still adds
                        ' an item, but with no control.
                        If dr("Control_Type").ToString.EndsWith("TextEdit") Then

                            Dim newText As New TextEdit

                            ' Size is a structure, so reusing newSize for the control leaves the
                            ' item's size, already assigned, unchanged.
                            newSize.Height = Convert.ToInt16(dr("Control_Height"))
                            newSize.Width = Convert.ToInt16(dr("Control_Width"))
                            newText.Size = newSize
                            newText.Name = dr("Control_Name").ToString + "_1"
                            lciNew.Control = newText

                        ElseIf dr("Control_Type").ToString.EndsWith("ComboBoxEdit") Then

                            Dim newCBO As New ComboBoxEdit

                            newSize.Height = Convert.ToInt16(dr("Control_Height"))
                            newSize.Width = Convert.ToInt16(dr("Control_Width"))
                            newCBO.Size = newSize
                            newCBO.Name = dr("Control_Name").ToString + "_1"
                            lciNew.Control = newCBO

                        ElseIf dr("Control_Type").ToString.EndsWith("ButtonEdit") Then

                            Dim newBtn As New ButtonEdit

                            newSize.Height = Convert.ToInt16(dr("Control_Height"))
                            newSize.Width = Convert.ToInt16(dr("Control_Width"))
                            newBtn.Size = newSize
                            newBtn.Name = dr("Control_Name").ToString + "_1"
                            lciNew.Control = newBtn

                        ElseIf dr("Control_Type").ToString.EndsWith("DateEdit") Then

                            Dim newDate As New DateEdit

                            newSize.Height = Convert.ToInt16(dr("Control_Height"))
                            newSize.Width = Convert.ToInt16(dr("Control_Width"))
                            newDate.Size = newSize
                            newDate.Name = dr("Control_Name").ToString + "_1"
                            lciNew.Control = newDate

                        ElseIf dr("Control_Type").ToString.EndsWith("PictureEdit") Then

                            Dim newPic As New PictureEdit

                            newSize.Height = Convert.ToInt16(dr("Control_Height"))
                            newSize.Width = Convert.ToInt16(dr("Control_Width"))
                            newPic.Size = newSize
                            newPic.Name = dr("Control_Name").ToString + "_1"
                            lciNew.Control = newPic

                        End If

                        lciNew.EndInit()
                        lcgNew.AddItem(lciNew)

                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using


    End Sub

    ''' <summary>
    ''' The lists are recreated on each run so that repeated runs do not pile up entries.
    ''' </summary>
    Private Sub mnuEnumerateControls_Click(sender As Object, e As EventArgs)
        Dim x As Integer

        lstFields = New List(Of String)
        lstTags = New List(Of String)

        GetControlNamesAndTags(Me)

        If lstFields.Count > 0 Then
            For x = 0 To lstFields.Count - 1

            Next
        End If
    End Sub
    ''' <summary>
    ''' The button text shows the direction of the next click: "&lt;" while the panel is open,
    ''' "&gt;" while it is collapsed.
    ''' </summary>
    Private Sub mnuShowHideNavigation_Click(sender As Object, e As EventArgs) Handles cmdExpandCollapseNav.Click

        If splitNav.Panel1Collapsed Then
            splitNav.Panel1Collapsed = False
            cmdExpandCollapseNav.Text = "<"
        Else
            splitNav.Panel1Collapsed = True
            cmdExpandCollapseNav.Text = ">"
        End If

    End Sub

    ''' <summary>
    ''' One-shot startup. The timer is disabled first so the handler runs only once. Lookups are
    ''' loaded before tblPatient, and tblPatient before the mode is chosen, because FillFields and
    ''' ClearFields come last.
    ''' </summary>
    Private Sub tmrGo_Tick(sender As Object, e As EventArgs) Handles tmrGo.Tick

        Dim blnShowPMHX As Boolean = False
        Dim blnShowMeds As Boolean = False

        tmrGo.Enabled = False

        txtZip.Properties.AdvancedModeOptions.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtZip.Properties.AdvancedModeOptions.AutoCompleteCustomSource = acsZip
        txtZip.Properties.AdvancedModeOptions.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        acsWarningCodes = New System.Windows.Forms.AutoCompleteStringCollection()
        lstDxDescriptions = New List(Of String)


        ' A value of 1 in any row turns a flag on, and null or any other value leaves it off. A
        ' read error ends the whole startup, and since the timer is already off, startup is not
        ' retried.
        Using cmd As New SqlClient.SqlCommand("SELECT [SHOW_MEDS], [SHOW_PMHX] FROM PREFERENCES", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    Do While dr.Read()
                        If Not IsDBNull(dr.Item(0)) Then If dr.Item(0) = 1 Then blnShowMeds = True
                        If Not IsDBNull(dr.Item(1)) Then If dr.Item(1) = 1 Then blnShowPMHX = True
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using

        ' HideToCustomization moves the group into the layout's customization list rather than
        ' removing it.
        If Not blnShowMeds Then Me.lcgMedications.HideToCustomization()

        If Not blnShowPMHX Then Me.lcgMedicalHistory.HideToCustomization()

        ' Errors here and in the picklist loads below are shown, but startup continues with
        ' whatever was read.
        Using cmd As New SqlClient.SqlCommand("SELECT QCODE FROM [PKWARNINGS] ORDER BY QCODE", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    Do While dr.Read()
                        acsWarningCodes.Add(dr.Item(0).ToString)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' lstDateTypes and lstDateQualifers are filled together, so the same index gives a
        ' picklist row's description and its QCODE. flxCaseClaimDates_CellValueChanged relies on
        ' that pairing.
        lstDateTypes = New List(Of String)
        lstDateQualifers = New List(Of String)
        Dim clmnDateTypes As DataGridViewComboBoxColumn = flxCaseClaimDates.Columns(colDateType.Index)

        Using cmd As New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 2 ORDER BY DESCRIPTION", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    Do While dr.Read()
                        clmnDateTypes.Items.Add(dr("DESCRIPTION").ToString)
                        lstDateTypes.Add(dr("DESCRIPTION").ToString)
                        lstDateQualifers.Add(dr("QCODE").ToString)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using


        ' The three insurance-type lookups below share this one DataTable.
        tblInsTypes = New DataTable

        Using cmd As New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 4 ORDER BY QCODE", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    tblInsTypes.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        lupCasePrimaryInsType.Properties.DataSource = tblInsTypes
        lupCasePrimaryInsType.Properties.DisplayMember = "DESCRIPTION"
        lupCasePrimaryInsType.Properties.ValueMember = "QCODE"

        lupCaseSecondaryInsType.Properties.DataSource = tblInsTypes
        lupCaseSecondaryInsType.Properties.DisplayMember = "DESCRIPTION"
        lupCaseSecondaryInsType.Properties.ValueMember = "QCODE"

        lupCaseTertiaryInsType.Properties.DataSource = tblInsTypes
        lupCaseTertiaryInsType.Properties.DisplayMember = "DESCRIPTION"
        lupCaseTertiaryInsType.Properties.ValueMember = "QCODE"

        tblMSPReasons = New DataTable

        Using cmd As New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 5 ORDER BY QCODE", cnLocal)
            Try
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    tblMSPReasons.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        lupCaseMSPReason.Properties.DataSource = tblMSPReasons
        lupCaseMSPReason.Properties.DisplayMember = "DESCRIPTION"
        lupCaseMSPReason.Properties.ValueMember = "QCODE"


        LoadInsuranceLookups()
        LoadAddressLookups()
        LoadProviderLookups()
        LoadGuarantorLookups()
        LoadPatientLookups()
        LoadARStatusCodeLookups()
        LoadPatientCategories()

        lcgDemographics.Expanded = True

        'Autocomplete
        daPatient = New SqlDataAdapter("SELECT * FROM PATIENT ORDER BY QCODE", cnLocal)
        ' BeginLoadData suspends notifications and constraint checks while Fill adds rows, and
        ' EndLoadData restores them.
        tblPatient.BeginLoadData()

        ' Create the commands.
        daPatient.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' AddWithKey brings in the key information that SqlCommandBuilder needs to generate the
        ' update command.
        daPatient.Fill(tblPatient)
        tblPatient.EndLoadData()
        cmbPatient = New SqlCommandBuilder(daPatient)

        daPatient.UpdateCommand = cmbPatient.GetUpdateCommand()

        Using deletecmd As New SqlClient.SqlCommand("DELETE FROM PATIENT WHERE UID = @UID", cnLocal)
            Dim p5 As SqlParameter =
           deletecmd.Parameters.Add(
               "@UID", SqlDbType.Int, 20, "UID")
            ' The Original version binds the UID the row was loaded with, even if the current
            ' value was edited.
            p5.SourceVersion = DataRowVersion.Original
            daPatient.DeleteCommand = deletecmd
        End Using


        daPatient.InsertCommand = InsertReadingBack(cmbPatient, "PATIENT", "*")

        ' The key becomes the table's second column, replacing any key set by AddWithKey.
        tblPatient.PrimaryKey = New DataColumn() {tblPatient.Columns(1)}

        txtQCode.AutoCompleteCustomSource.AddRange(tblPatient.Rows.Cast(Of DataRow).Select(Function(row) CType(row.Item("QCODE"), String)).ToArray)

        If IsQuickAddMode(iPassedInUID, ctrlCallingControlPassedIn) Then

            ClearFields("ALL")
            LoadCases()

            cmdFirst.Enabled = False
            cmdPrevious.Enabled = False
            cmdNext.Enabled = False
            cmdLast.Enabled = False
            cmdLookup.Enabled = False
            cmdAdd.Enabled = False
            cmdDelete.Enabled = False
            ' The title is extended from the calling form's text. For example, "Claims - ABC123"
            ' gives IndexOf("-") = 7, and the substring from 9 is "ABC123", so the title becomes
            ' "Quick Add Patient for ABC123".
            Dim strNewFormText As String = "Quick Add Patient"

            If Not String.IsNullOrEmpty(ctrlCallingControlPassedIn.FriendlyName) Then
                strNewFormText = "Quick Add " & ctrlCallingControlPassedIn.FriendlyName
            End If

            If frmPassedIn IsNot Nothing Then
                ' The check requires at least two characters after the last dash. The substring,
                ' however, starts two characters after the first dash.
                If frmPassedIn.Text.Contains("-") And frmPassedIn.Text.LastIndexOf("-") < frmPassedIn.Text.Length - 2 Then
                    strNewFormText = strNewFormText & " for " & frmPassedIn.Text.Substring(frmPassedIn.Text.IndexOf("-") + 2)
                End If
            End If

            Me.Text = strNewFormText
            txtLastName.Focus()

        Else

            ' Opened for a specific patient, navigation is locked to that record. If the UID is
            ' not in the table, nothing is filled rather than another patient.
            If iPassedInUID > -1 Then
                ' Record navigation, add, delete and lookup are disabled so the form stays on the
                ' passed-in patient.
                cmdAdd.Enabled = False
                cmdNext.Enabled = False
                cmdFirst.Enabled = False
                cmdLast.Enabled = False
                cmdPrevious.Enabled = False
                cmdLookup.Enabled = False
                cmdDelete.Enabled = False

                If tblPatient.Rows.Count > 0 Then
                    iCurrentRow = 0
                    Dim drSelectedRow() As DataRow
                    drSelectedRow = tblPatient.Select("UID=" & iPassedInUID)
                    If drSelectedRow.Count > 0 Then
                        ' iCurrentRow is a position in tblPatient.Rows, found from the matching
                        ' row.
                        iCurrentRow = tblPatient.Rows.IndexOf(drSelectedRow(0))
                        FillFields()
                    End If
                End If
            Else
                If tblPatient.Rows.Count > 0 Then
                    ' Browse mode starts at the first row, which is the lowest QCODE given the
                    ' fill query's ORDER BY.
                    iCurrentRow = 0
                    FillFields()
                Else
                    ' No patient to show: the fields start cleared and the case table loaded, as in quick-add mode.
                    ClearFields("ALL")
                    LoadCases()
                End If
            End If

        End If


    End Sub
    ''' <summary>
    ''' The first header button expands every section and the second collapses them all.
    ''' </summary>
    Private Sub lcgPatientDemos_CustomButtonClick(sender As Object, e As BaseButtonEventArgs) Handles lcgPatientDemos.CustomButtonClick

        If e.Button Is CType(lcgPatientDemos, LayoutGroup).CustomHeaderButtons(0) Then
            ExpandAll(True, Nothing)
        ElseIf e.Button Is CType(lcgPatientDemos, LayoutGroup).CustomHeaderButtons(1) Then
            ExpandAll(False, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' When a date type is chosen, its qualifier is looked up by index in the parallel lists and
    ''' written to the qualifier column. A qualifier containing "(Range)" unlocks DateTo and shows
    ''' it white. Any other qualifier locks DateTo and shows it gray.
    ''' </summary>
    Private Sub flxCaseClaimDates_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxCaseClaimDates.CellValueChanged

        ' RowIndex -1 is the header row. And does not short-circuit, so both sides are always
        ' evaluated.
        If e.ColumnIndex = colDateType.Index And e.RowIndex > -1 Then
            ' A value not in the list, such as a blank, leaves the qualifier and DateTo untouched.
            If lstDateTypes.Contains(CType(flxCaseClaimDates.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, String)) Then
                Dim idx As Integer = lstDateTypes.IndexOf(CType(flxCaseClaimDates.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, String))
                flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateQualifiers.Index).Value = lstDateQualifers.Item(idx).ToString
                If lstDateQualifers.Item(idx).ToString.Contains("(Range)") Then
                    flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).ReadOnly = False
                    flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Style.BackColor = Color.White
                Else
                    flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).ReadOnly = True
                    flxCaseClaimDates.Rows(e.RowIndex).Cells(colDateTo.Index).Style.BackColor = Color.Gray
                End If
            End If

            ' blnLoading stops programmatic fills from enabling the second header button. The
            ' count check guards the Item(1) index.
            If Not blnLoading And lcgCaseDates.CustomHeaderButtons.Count > 1 Then lcgCaseDates.CustomHeaderButtons.Item(1).Properties.Enabled = True

        ElseIf e.RowIndex > -1 And Not blnLoading Then

            If lcgCaseDates.CustomHeaderButtons.Count > 1 Then lcgCaseDates.CustomHeaderButtons.Item(1).Properties.Enabled = True

        End If

    End Sub

    Private Sub cmdLoadPicture_Click(sender As Object, e As EventArgs) Handles cmdLoadPicture.Click

        picPatientImage.LoadImage()
        ' Saving is offered only when blnCanSave allows it.
        cmdSave.Enabled = blnCanSave

    End Sub
    Private Sub txtEmail_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtEmail.ButtonClick
        ' Opens a mailto link for the address, only when the text contains "@".
        If txtEmail.Text <> "" And txtEmail.Text.Contains("@") Then System.Diagnostics.Process.Start("mailto:" & txtEmail.Text)
    End Sub
End Class
