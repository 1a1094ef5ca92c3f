' Lets the user browse and edit picklist headers and the items under each one. Load fills
' tblPicklist from PICKLIST_HEADERS through daPicklist, and iCurrentRow marks the header on
' screen. FillFields copies that row into the QCODE lookup and the description box, then
' LoadPicklistItems fills the grid straight from PICKLIST_ITEMS. Any edit enables cmdSave, and
' that enabled state is the unsaved-changes flag the navigation methods check before they move.
' SaveFields validates the input and checks that QCODE is unique. It then writes the header
' through the adapter and the items with their own SQL commands, records audit entries, and asks
' open patient, billing and transaction-code forms to reload their lookups.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Xpo.DB.Helpers
Imports DevExpress.Data.Filtering

''' <summary>
''' With a quick code passed in, the form becomes a restricted quick add\edit window limited to the
''' listed headers, and it closes after a successful save.
''' </summary>
Public Class frmPicklists
    ''' <summary>
    ''' Holds the PICKLIST_HEADERS rows selected at load. Its first column becomes the primary key,
    ''' so Rows.Find can locate a header by UID.
    ''' </summary>
    Private tblPicklist As DataTable
    ''' <summary>
    ''' Replaced in Load by an adapter carrying the select, the builder's update and delete, and the
    ''' InsertReadingBack insert. Every header write goes through its Update.
    ''' </summary>
    Private daPicklist As New SqlDataAdapter
    ''' <summary>
    ''' Creates the UPDATE and DELETE for daPicklist from the adapter's select. It is built only
    ''' after Fill has run with key information.
    ''' </summary>
    Private cmbPicklist As SqlCommandBuilder
    ''' <summary>
    ''' UID of the header on screen, or -1 after ClearFields. A negative value makes the next
    ''' SaveFields insert a new header and makes cmdDelete do nothing.
    ''' </summary>
    Private iPicklistUID As Integer
    ''' <summary>
    ''' Index into tblPicklist.Rows of the header shown. Navigation, delete and UpdatePicklistField
    ''' all reach the current row through it.
    ''' </summary>
    Private iCurrentRow As Integer
    ''' <summary>
    ''' Either one code or a comma-separated list of codes, which may be quoted. Any non-empty value
    ''' puts the form into quick add\edit mode.
    ''' </summary>
    Private sPassedInQCode As String
    Private iPassedInRowID As Integer = -1
    ''' <summary>
    ''' Read only in Load, where its caption supplies the suffix for this window's title.
    ''' </summary>
    Private frmCalling As Form = Nothing
    ''' <summary>
    ''' When non-empty, its text is placed as is inside the IN clause of the lookup query in
    ''' cmdLookup_Click.
    ''' </summary>
    Private sPassedInUIDs As String
    ''' <summary>
    ''' True while FillFields runs. It stops the EditValue that FillFields sets on lupQCODE from
    ''' calling FillFields again through lupQCODE_EditValueChanged.
    ''' </summary>
    Private blnLoading As Boolean = False
    ''' <summary>
    ''' UpdatePicklistField appends "Changed ..." lines to this with CRLF between them.
    ''' SavePicklistItems overwrites it for each item it audits.
    ''' </summary>
    Private sAuditDetails As String
    ''' <summary>
    ''' This is the value given to cmdSave.Enabled after every edit. Nothing in this class changes
    ''' it from True.
    ''' </summary>
    Private blnCanSave As Boolean = True
    ''' <summary>
    ''' Set in flxPicklistItems_EditingControlShowing to the grid's editing TextBox for the QCODE
    ''' column. The next field holds the one for the description column.
    ''' </summary>
    Private WithEvents txtItemQCode As TextBox
    Private WithEvents txtItemDescription As TextBox
    ''' <summary>
    ''' Holds the lookup text from before the popup opened. QueryPopUp blanks the text for
    ''' filtering, and CloseUp restores this value if the popup is cancelled.
    ''' </summary>
    Private sSavedQCodeText As String = ""
    ''' <summary>
    ''' True while the lookup popup is showing. ProcessNewValue ignores typed text while it is set,
    ''' so search text is not taken as a new quick code.
    ''' </summary>
    Private blnPopupOpen As Boolean = False

    ''' <summary>
    ''' Every argument is optional, and with none the form browses every header. sQuickCode limits
    ''' which headers load and locks navigation. frmPassedIn only affects the caption.
    ''' </summary>
    Public Sub New(Optional sQuickCode As String = "", Optional frmPassedIn As Form = Nothing, Optional iRowID As Integer = -1)
        Call InitializeComponent()
        sPassedInQCode = sQuickCode
        frmCalling = frmPassedIn
        iPassedInRowID = iRowID
    End Sub

    ''' <summary>
    ''' Builds the header query and fills tblPicklist, then sets up the adapter commands and binds
    ''' the lookup. In quick mode it also locks navigation and sets the caption. Finally it shows
    ''' the first row.
    ''' </summary>
    Private Sub frmPicklists_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim sSQL As String
        ' Callers pass one code or a quoted list such as "'CATEGORY1', 'CATEGORY2'"; each code
        ' gets its own parameter.
        Dim sCodes() As String = sPassedInQCode.Split(","c)
        If sPassedInQCode <> "" Then
            ' For "'A', 'B'" this gives "... WHERE QCODE IN (@QCODE0, @QCODE1)". This query has no
            ' ORDER BY, unlike the browse query.
            sSQL = "SELECT * FROM PICKLIST_HEADERS WHERE QCODE IN (" & String.Join(", ", sCodes.Select(Function(sCode, i) "@QCODE" & i)) & ")"
        Else
            ' With no passed code, all headers load in QCODE order, so First, Last, Next and
            ' Previous walk them alphabetically by code.
            sSQL = "SELECT * FROM PICKLIST_HEADERS ORDER BY QCODE"
        End If

        tblPicklist = New DataTable
        daPicklist = New SqlDataAdapter(sSQL, cnLocal)
        If sPassedInQCode <> "" Then
            For i As Integer = 0 To sCodes.Length - 1
                ' Spaces are trimmed first and then the surrounding single quotes, so " 'B'" binds
                ' as B.
                daPicklist.SelectCommand.Parameters.AddWithValue("@QCODE" & i, sCodes(i).Trim().Trim("'"c))
            Next
        End If

        tblPicklist.BeginLoadData()
        ' AddWithKey fills in key and MaxLength information from the schema. SetMaxLengths reads
        ' that MaxLength.
        daPicklist.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daPicklist.Fill(tblPicklist)
        tblPicklist.EndLoadData()
        ' The builder works from the adapter's SelectCommand, so it is created after that command
        ' and its parameters are in place.
        cmbPicklist = New SqlCommandBuilder(daPicklist)
        daPicklist.UpdateCommand = cmbPicklist.GetUpdateCommand
        daPicklist.DeleteCommand = cmbPicklist.GetDeleteCommand
        ' New headers use the insert from InsertReadingBack rather than the builder's. SaveFields
        ' relies on the new row's UID to find it again after Update.
        daPicklist.InsertCommand = InsertReadingBack(cmbPicklist, "PICKLIST_HEADERS")
        ' Rows.Find is called with UID values, both by EditValueChanged and after an insert in
        ' SaveFields, so this column is searched as the UID.
        tblPicklist.PrimaryKey = New DataColumn() {tblPicklist.Columns(0)}

        Call SetMaxLengths()

        ' The lookup shows QCODE, but its EditValue is the UID. EditValueChanged passes that UID
        ' to Rows.Find.
        With Me.lupQCODE.Properties
            .DataSource = tblPicklist
            .DisplayMember = "QCODE"
            .ValueMember = "UID"
            .PopulateColumns()
            .Columns("UID").Visible = False
        End With

        ' In quick mode the QCODE selector, all five lookup buttons, Add and Delete are disabled.
        ' Only the headers loaded for the passed codes can then be edited.
        If sPassedInQCode <> "" Then
            Me.lupQCODE.Enabled = False
            lupQCODE.Properties.Buttons(0).Enabled = False
            lupQCODE.Properties.Buttons(1).Enabled = False
            lupQCODE.Properties.Buttons(2).Enabled = False
            lupQCODE.Properties.Buttons(3).Enabled = False
            lupQCODE.Properties.Buttons(4).Enabled = False
            Me.cmdAdd.Enabled = False
            Me.cmdDelete.Enabled = False
            Dim sCaption As String
            sCaption = "Quick Add\Edit Picklist"

            If Not frmCalling Is Nothing Then
                ' The length test requires at least two characters after the last "(". For "Edit
                ' (A1)" the caption becomes "Quick Add\Edit Picklist for (A1)", because the text
                ' is cut from the first "(".
                If frmCalling.Text.Contains("(") And frmCalling.Text.LastIndexOf("(") < frmCalling.Text.Length - 2 Then
                    sCaption += " for " & frmCalling.Text.Substring(frmCalling.Text.IndexOf("("))
                ElseIf frmCalling.Text.Contains("-") And frmCalling.Text.LastIndexOf("-") < frmCalling.Text.Length - 2 Then ' If Dashes are used in order entry
                    ' The cut skips the dash and the character after it. For "Order - X12" the
                    ' first dash is at index 6, Substring(8) gives "X12", and the caption ends "
                    ' for X12".
                    sCaption += " for " & frmCalling.Text.Substring(frmCalling.Text.IndexOf("-") + 2)
                End If
            End If

            ' need to grab text from calling form to fill value
            Me.Text = sCaption

        End If

        ' If nothing loaded, FillFields is not called, and iPicklistUID keeps its Integer default
        ' of 0.
        If tblPicklist.Rows.Count > 0 Then
            Me.iCurrentRow = 0
            Call FillFields()
        End If
    End Sub
    ''' <summary>
    ''' Copies each column's MaxLength from the filled schema onto its editor, so typing is limited
    ''' to the width the adapter reported.
    ''' </summary>
    Private Sub SetMaxLengths()
        Me.txtDescription.Properties.MaxLength = tblPicklist.Columns("DESCRIPTION").MaxLength
        Me.lupQCODE.Properties.MaxLength = tblPicklist.Columns("QCODE").MaxLength
    End Sub
    ''' <summary>
    ''' All the navigation methods follow the same pattern. Yes saves, and the move stops if cmdSave
    ''' is still enabled, meaning SaveFields exited early. Cancel stops the move, and No discards
    ''' the changes and moves anyway.
    ''' </summary>
    Private Sub NavigateNextRecord()
        Dim iRtn As Integer
        If cmdSave.Enabled = True Then
            iRtn = MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")

            If iRtn = vbYes Then
                Call SaveFields()

                If cmdSave.Enabled = True Then
                    Exit Sub
                End If
            ElseIf iRtn = vbCancel Then
                Exit Sub
            End If
        End If
        ' On the last row nothing happens; there is no wrap-around.
        If iCurrentRow < tblPicklist.Rows.Count - 1 Then
            iCurrentRow += 1
            Call FillFields()
        End If

    End Sub
    ''' <summary>
    ''' Mirrors NavigateNextRecord, moving back one row and staying put at row 0.
    ''' </summary>
    Private Sub NavigatePreviousRecord()
        Dim iRtn As Integer
        If cmdSave.Enabled = True Then
            iRtn = MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")

            If iRtn = vbYes Then
                Call SaveFields()

                If cmdSave.Enabled = True Then
                    Exit Sub
                End If
            ElseIf iRtn = vbCancel Then
                Exit Sub
            End If
        End If
        If iCurrentRow > 0 Then
            iCurrentRow -= 1
            Call FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the final index. FillFields is skipped if the form is already there.
    ''' </summary>
    Private Sub NavigateLastRecord()
        Dim iRtn As Integer
        If cmdSave.Enabled = True Then
            iRtn = MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")

            If iRtn = vbYes Then
                Call SaveFields()

                If cmdSave.Enabled = True Then
                    Exit Sub
                End If
            ElseIf iRtn = vbCancel Then
                Exit Sub
            End If
        End If
        If iCurrentRow < tblPicklist.Rows.Count - 1 Then
            iCurrentRow = tblPicklist.Rows.Count - 1
            Call FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Jumps to index 0 after the same save prompt. FillFields is skipped if the form is already on
    ''' the first row.
    ''' </summary>
    Private Sub NavigateFirstRecord()
        Dim iRtn As Integer
        If cmdSave.Enabled = True Then
            iRtn = MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")

            If iRtn = vbYes Then
                Call SaveFields()

                If cmdSave.Enabled = True Then
                    Exit Sub
                End If
            ElseIf iRtn = vbCancel Then
                Exit Sub
            End If
        End If
        If iCurrentRow > 0 Then
            iCurrentRow = 0
            Call FillFields()
        End If
    End Sub

    ''' <summary>
    ''' Blanks the text before the popup opens so AutoFilter starts with an empty search. The old
    ''' text is kept for CloseUp.
    ''' </summary>
    Private Sub lupQCODE_QueryPopUp(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles lupQCODE.QueryPopUp
        sSavedQCodeText = Me.lupQCODE.Text
        Me.lupQCODE.Text = ""
        Me.lupQCODE.Properties.SearchMode = SearchMode.AutoFilter ' Changes behaviour so that any characters entered in searchbox get applied to the filter
        blnPopupOpen = True
    End Sub
    ''' <summary>
    ''' Replaces the popup's default filtering with a substring match on QCODE or Description, using
    ''' whatever is typed in the editor.
    ''' </summary>
    Private Sub lupQCODE_PopupFilter(sender As Object, e As DevExpress.XtraEditors.Controls.PopupFilterEventArgs) Handles lupQCODE.PopupFilter
        Dim lookupBox As LookUpEdit = TryCast(sender, LookUpEdit)
        Dim search As String = ""
        If lookupBox IsNot Nothing Then
            search = lookupBox.Text

            ' An empty search leaves e.Criteria unset, so the popup keeps its unfiltered list.
            If String.IsNullOrEmpty(search) Then Return

            ' Escape single quotes
            search = search.Replace("'", "''")

            ' Doubling the quotes keeps the typed text a single literal in the criteria string;
            ' for example A'B becomes 'A''B'.
            e.Criteria = CriteriaOperator.Parse(String.Format("Contains([QCODE], '{0}') OR Contains([Description], '{0}')", search))
        End If
    End Sub
    ''' <summary>
    ''' Only a cancelled close puts the saved text back. Picking a row sets EditValue, and that
    ''' drives EditValueChanged instead.
    ''' </summary>
    Private Sub lupQCODE_CloseUp(sender As Object, e As CloseUpEventArgs) Handles lupQCODE.CloseUp
        blnPopupOpen = False
        Me.lupQCODE.Properties.SearchMode = SearchMode.OnlyInPopup ' reverts back to original behaviour
        If e.CloseMode = PopupCloseMode.Cancel Then Me.lupQCODE.Text = sSavedQCodeText
    End Sub
    ''' <summary>
    ''' Handles text typed into the lookup that matches no existing quick code, and turns it into
    ''' the start of a new header.
    ''' </summary>
    Private Sub lupQCODE_ProcessNewValue(sender As Object, e As ProcessNewValueEventArgs) Handles lupQCODE.ProcessNewValue
        ' don't do anything if the popup is open
        If blnPopupOpen Then
            e.Handled = True
            Exit Sub
        End If

        Dim sNewText As String = TryCast(sender, LookUpEdit)?.Text

        ' don't do anything if the text is empty
        If String.IsNullOrWhiteSpace(sNewText) Then
            e.Handled = True
            Exit Sub
        End If
        ' Marking the value handled keeps the lookup from rejecting the unmatched text.
        e.Handled = True ' THIS IS THE MAGIC LINE.

        Dim writableText As String = sNewText
        ' BeginInvoke defers this until the editor has finished with the event. ClearFields(False)
        ' blanks the description, the items and iPicklistUID but keeps the lookup text, which is
        ' then written back. The typed text becomes the quick code, and the next save inserts it.
        Me.BeginInvoke(
                Sub()
                    Call ClearFields(False)
                    Me.lupQCODE.Text = writableText
                End Sub)


    End Sub

    ''' <summary>
    ''' EditValue is a UID. ClearFields sets it to -1, which the "&gt; -1" test ignores, and
    ''' blnLoading skips the change that FillFields itself makes. This path does not show the
    ''' unsaved-changes prompt.
    ''' </summary>
    Private Sub lupQCODE_EditValueChanged(sender As Object, e As EventArgs) Handles lupQCODE.EditValueChanged
        If IsNumeric(Me.lupQCODE.EditValue) Then
            If Me.lupQCODE.EditValue > -1 And blnLoading = False Then
                Dim row As DataRow = tblPicklist.Rows.Find(Me.lupQCODE.EditValue)

                If Not IsNothing(row) Then
                    iCurrentRow = tblPicklist.Rows.IndexOf(row)
                    Call FillFields()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each lookup button is told apart by its Tag string. Lookup simply opens the popup, which
    ''' raises QueryPopUp as usual.
    ''' </summary>
    Private Sub lupQCODE_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles lupQCODE.ButtonClick
        Select Case e.Button.Tag.ToString
            Case "First"
                NavigateFirstRecord()
            Case "Last"
                NavigateLastRecord()
            Case "Next"
                NavigateNextRecord()
            Case "Previous"
                NavigatePreviousRecord()
            Case "Lookup"
                Me.lupQCODE.ShowPopup()
        End Select
    End Sub

    ''' <summary>
    ''' PageUp and PageDown step through records and F3 opens the search popup with empty text.
    ''' Insert adds a header when Add is enabled. Return has an empty case, so it does nothing here.
    ''' </summary>
    Private Sub lupQCODE_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lupQCODE.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.None
                NavigateLastRecord()
                e.Handled = True
            Case System.Windows.Forms.Keys.Prior
                NavigatePreviousRecord()
                e.Handled = True
            Case System.Windows.Forms.Keys.F3
                ' Raised before the text is blanked so that ProcessNewValue ignores the change.
                ' CloseUp resets it.
                blnPopupOpen = True
                Me.lupQCODE.Text = ""
                Me.lupQCODE.ShowPopup()
                e.Handled = True
            Case System.Windows.Forms.Keys.Next
                NavigateNextRecord()
                e.Handled = True
            Case System.Windows.Forms.Keys.Insert
                ' Add is disabled in quick mode, so Insert is swallowed there without adding
                ' anything.
                If Me.cmdAdd.Enabled Then cmdAdd_Click(sender, e)
                e.Handled = True
            Case System.Windows.Forms.Keys.Return

        End Select
    End Sub
    ''' <summary>
    ''' Makes Enter in the items grid move to the next visible column of the same row, wrapping to
    ''' the next row. Outside the grid, or when no later row exists, Enter gets the default
    ''' handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean
        Dim prevCell As Object
        Dim rowIndex As Integer
        Dim colIndex As Integer
        Dim cell As Object

        If keyData = (System.Windows.Forms.Keys.Return) Then
            If flxPicklistItems.Focused = True OrElse flxPicklistItems.EditingControl IsNot Nothing Then
                ' This code changes the enter key functionality to tab and keep in the same row
                cell = Me.flxPicklistItems.CurrentCell
                prevCell = cell

                ' Example: six columns, with column 5 hidden and the cursor in column 4. The loop
                ' tries 5, which is hidden, then 6, which fails the bound check. The loop ends
                ' with colIndex past the last column, so the cursor wraps to the next row.
                If Not cell Is Nothing Then
                    ' Check that the next cell is visible
                    For colIndex = prevCell.ColumnIndex + 1 To Me.flxPicklistItems.ColumnCount
                        If colIndex <= flxPicklistItems.ColumnCount - 1 Then
                            If Me.flxPicklistItems.Columns(colIndex).Visible = True Then
                                Exit For
                            End If
                        End If
                    Next colIndex
                    rowIndex = prevCell.RowIndex
                    ' If last column show cell in next row
                    If colIndex >= Me.flxPicklistItems.ColumnCount Then
                        ' On a wrap the cursor always lands in column 1 of the next row, skipping
                        ' column 0.
                        colIndex = 1
                        rowIndex = rowIndex + 1
                    End If

                    ' Make sure new row is in a valid range
                    If rowIndex < flxPicklistItems.RowCount Then
                        Me.flxPicklistItems.CurrentCell = flxPicklistItems.Rows(rowIndex).Cells(colIndex)
                        Return True
                    End If
                End If
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Same logic as NavigateNextRecord.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim iRtn As Integer
        If cmdSave.Enabled = True Then
            iRtn = MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")

            If iRtn = vbYes Then
                Call SaveFields()

                If cmdSave.Enabled = True Then
                    Exit Sub
                End If
            ElseIf iRtn = vbCancel Then
                Exit Sub
            End If
        End If
        If iCurrentRow < tblPicklist.Rows.Count - 1 Then
            iCurrentRow += 1
            Call FillFields()
        End If
    End Sub


    ''' <summary>
    ''' Besides the Previous logic, cmdDelete_Click calls this to step back after a delete. cmdSave
    ''' is disabled there first, so no prompt appears.
    ''' </summary>
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim iRtn As Integer
        If cmdSave.Enabled = True Then
            iRtn = MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")

            If iRtn = vbYes Then
                Call SaveFields()

                If cmdSave.Enabled = True Then
                    Exit Sub
                End If
            ElseIf iRtn = vbCancel Then
                Exit Sub
            End If
        End If
        If iCurrentRow > 0 Then
            iCurrentRow -= 1
            Call FillFields()
        End If

    End Sub

    ''' <summary>
    ''' Same logic as NavigateLastRecord.
    ''' </summary>
    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim iRtn As Integer
        If cmdSave.Enabled = True Then
            iRtn = MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")

            If iRtn = vbYes Then
                Call SaveFields()

                If cmdSave.Enabled = True Then
                    Exit Sub
                End If
            ElseIf iRtn = vbCancel Then
                Exit Sub
            End If
        End If
        If iCurrentRow < tblPicklist.Rows.Count - 1 Then
            iCurrentRow = tblPicklist.Rows.Count - 1
            Call FillFields()
        End If

    End Sub

    ''' <summary>
    ''' Same logic as NavigateFirstRecord.
    ''' </summary>
    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim iRtn As Integer
        If cmdSave.Enabled = True Then
            iRtn = MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")

            If iRtn = vbYes Then
                Call SaveFields()

                If cmdSave.Enabled = True Then
                    Exit Sub
                End If
            ElseIf iRtn = vbCancel Then
                Exit Sub
            End If
        End If
        If iCurrentRow > 0 Then
            iCurrentRow = 0
            Call FillFields()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current header row through the adapter after a Yes answer. Headers with a UID
    ''' below 1000 cannot get here by the button, because FillFields disables it for them.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Dim iRtn As Integer
        ' -1 means no saved header is loaded, for example after Add.
        If iPicklistUID < 0 Then
            Exit Sub
        End If
        iRtn = MsgBox("Are you sure you wish to delete this picklist and all of the picklist items: " & Me.lupQCODE.Text & "?", vbYesNoCancel, "Confirm Delete")

        If iRtn = vbYes Then
            Call AuditTrail("PICKLISTS", "D", "PICKLISTS", iPicklistUID, "DELETED INSURANCE " & Me.txtDescription.Text & " with QCODE " & Me.lupQCODE.Text, "", "", "")
            ' Delete only marks the row. Update sends the DELETE and then accepts the change,
            ' which removes the row from tblPicklist. Rows after it shift down by one index.
            tblPicklist.Rows(iCurrentRow).Delete()
            daPicklist.Update(tblPicklist)
            ' Cleared before moving so the step back does not offer to save the deleted record.
            cmdSave.Enabled = False
            ' Deleting index 3 of 5 leaves 4 rows, and cmdPrevious_Click shows index 2. Deleting
            ' index 0 shows the new index 0, and deleting the last remaining row blanks the form.
            If iCurrentRow > 0 Then
                cmdPrevious_Click(sender, e)
            ElseIf tblPicklist.Rows.Count > 0 Then
                FillFields()
            Else
                ClearFields()
                cmdSave.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' After the usual save prompt, clearing sets iPicklistUID to -1. The next SaveFields therefore
    ''' inserts a new header using whatever quick code is typed into the lookup.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd.Click

        Dim iRtn As Integer

        If cmdSave.Enabled = True Then
            iRtn = MsgBox("You have made changes to this record. Would you like to save first?", vbYesNoCancel, "Save changes?")

            If iRtn = vbYes Then
                Call SaveFields()

                If cmdSave.Enabled = True Then
                    Exit Sub
                End If
            ElseIf iRtn = vbCancel Then
                Exit Sub
            End If
        End If
        Call ClearFields()
        Me.txtDescription.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens frmLookup2 over all headers, or only those in sPassedInUIDs. On OK it moves to the row
    ''' that Rows.Find returns for gloLookupResult, and with no match the form is left as it was.
    ''' </summary>
    Private Sub cmdLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sPassedInUIDs = "" Then
            frmLookup2.InitializeValues("SELECT QCODE, DESCRIPTION FROM PICKLIST_HEADERS ORDER BY QCODE", Me, "QCODE", "Please Select A Picklist", "")
        Else
            frmLookup2.InitializeValues("SELECT QCODE, DESCRIPTION FROM PICKLIST_HEADERS WHERE UID IN (" & sPassedInUIDs & ") ORDER BY QCODE", Me, "QCODE", "Please Select A Picklist", "")
        End If
        If frmLookup2.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim row As DataRow = tblPicklist.Rows.Find(gloLookupResult.Trim)
            If Not IsNothing(row) Then
                iCurrentRow = tblPicklist.Rows.IndexOf(row)
                Call FillFields()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the header at iCurrentRow, then its items. It finishes with cmdSave disabled, because
    ''' the text and grid changes it causes are not user edits.
    ''' </summary>
    Private Sub FillFields()
        blnLoading = True
        ' Clearing first means a failure while reading the row leaves blank fields rather than the
        ' previous header's items.
        Call ClearFields()
        Try

            iPicklistUID = CInt(tblPicklist.Rows(iCurrentRow)("UID"))
            Me.txtDescription.Text = tblPicklist.Rows(iCurrentRow)("DESCRIPTION").ToString
            ' This assignment raises EditValueChanged, which blnLoading turns into a no-op.
            Me.lupQCODE.EditValue = iPicklistUID
        Catch ex As Exception
            MsgBox(ex.Message)
            blnLoading = False
            Exit Sub
        End Try

        ' The 1000 threshold gates deletion only. UID 999 disables Delete and UID 1000 enables it.
        If iPicklistUID < 1000 Then
            Me.cmdDelete.Enabled = False
        Else
            Me.cmdDelete.Enabled = True
        End If

        LoadPicklistItems()

        blnLoading = False
        ' Must run last, because the description TextChanged and the grid events above have
        ' re-enabled save.
        Me.cmdSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Passing False keeps the text typed in the lookup, which ProcessNewValue relies on. The
    ''' EditValue of -1 matches no UID.
    ''' </summary>
    Private Sub ClearFields(Optional blnAlsoClearQcode As Boolean = True)
        If blnAlsoClearQcode Then
            Me.lupQCODE.EditValue = -1
        End If
        Me.txtDescription.Text = ""

        ' -1 means there is no saved header. SaveFields treats it as an insert and cmdDelete
        ' refuses it.
        iPicklistUID = -1

        Me.flxPicklistItems.Rows.Clear()
    End Sub


    ''' <summary>
    ''' Reads the items with a plain command into unbound grid rows. The QCODE and DESCRIPTION read
    ''' are also copied into the two "original" columns, which SavePicklistItems compares against to
    ''' find edits.
    ''' </summary>
    Private Sub LoadPicklistItems()
        Dim row As DataGridViewRow
        Using cm As New SqlCommand("SELECT * FROM PICKLIST_ITEMS WHERE PICKLIST_UID=@UID ORDER BY QCODE", cnLocal)
            cm.Parameters.AddWithValue("@UID", iPicklistUID)
            Try
                Using r As SqlDataReader = cm.ExecuteReader

                    Do While r.Read
                        row = New DataGridViewRow
                        row.CreateCells(Me.flxPicklistItems)
                        row.Cells(Me.colUID.Index).Value = r("UID")
                        row.Cells(Me.colQCode.Index).Value = r("QCODE")
                        row.Cells(Me.colDescription.Index).Value = r("DESCRIPTION")
                        row.Cells(Me.colOriginalQCode.Index).Value = r("QCODE")
                        row.Cells(Me.colOriginalDescription.Index).Value = r("DESCRIPTION")
                        ' Rows are added one at a time as they are read, so a read error part way
                        ' through leaves the rows read so far in the grid.
                        Me.flxPicklistItems.Rows.AddRange(row)
                    Loop
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs in this order: commit the grid edit, validate the text, require an open connection,
    ''' check QCODE uniqueness, write the header, save the items, audit, then refresh other forms.
    ''' Each early Exit Sub leaves cmdSave enabled, and that is how the navigation methods detect a
    ''' failed save.
    ''' </summary>
    Private Sub SaveFields()
        ' Pushes the cell still being edited into the grid so that SavePicklistItems sees its
        ' value.
        Me.flxPicklistItems.CommitEdit(DataGridViewDataErrorContexts.Commit)

        ' InStr is 1-based and returns 0 when the character is absent, so any apostrophe anywhere
        ' blocks the save.
        If InStr(1, Me.lupQCODE.Text, "'") > 0 Then
            MsgBox("Quick-code cannot contain the character '", , "Invalid Character in Quick-Code")
            Exit Sub
        End If

        ' An empty quick code is refused only for a new header. An existing header reaches the
        ' uniqueness check below with its text as it stands.
        If Me.lupQCODE.Text = "" And iPicklistUID < 0 Then
            MsgBox("Please enter a Chart'", , "Missing Quick Code")
            Exit Sub
        End If

        If Me.txtDescription.Text = "" Then
            MsgBox("We don't want to save this Picklist without a description.", , "Save Failed")
            Exit Sub
        End If

        ' The connection is checked once here and is not reopened by this method.
        If cnLocal.State <> ConnectionState.Open Then
            MsgBox("The connection to the database has been lost. Please move to a better location or plug into a wired network to continue saving")
            Exit Sub
        End If
        Dim sCommand As String
        If iPicklistUID < 0 Then        'To check quick code duplicates
            sCommand = "SELECT QCODE, DESCRIPTION FROM PICKLIST_HEADERS WHERE QCODE=@QCODE"
            Using cm As New SqlCommand(sCommand, cnLocal)
                cm.Parameters.AddWithValue("@QCODE", Me.lupQCODE.Text)
                Try
                    Using r As SqlDataReader = cm.ExecuteReader
                        ' Only the first clashing row is read, and its description is named in the
                        ' message.
                        If r.HasRows Then
                            r.Read()
                            MsgBox("The Quick-Code '" & Me.lupQCODE.Text & "' has already been used to describe PICKLIST '" & r("DESCRIPTION").ToString & " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            r.Close()
                            Exit Sub
                        Else
                            r.Close()
                        End If
                    End Using
                Catch ex As Data.SqlClient.SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        Else
            ' Excluding the header's own UID lets an unchanged quick code save without clashing
            ' with itself.
            sCommand = "SELECT * FROM PICKLIST_HEADERS WHERE QCODE=@QCODE AND UID <> @UID"
            Using cm As New SqlCommand(sCommand, cnLocal)
                cm.Parameters.AddWithValue("@QCODE", Me.lupQCODE.Text)
                cm.Parameters.AddWithValue("@UID", iPicklistUID)
                Try
                    Using r As SqlDataReader = cm.ExecuteReader
                        If r.HasRows Then
                            r.Read()
                            MsgBox("The Quick-Code '" & Me.lupQCODE.Text & "' has already been used to describe Picklist '" & r("DESCRIPTION").ToString & " . Please select a unique Quick-Code", , "Quick-Code must be Unique")
                            r.Close()
                            Exit Sub
                        Else
                            r.Close()
                        End If
                    End Using
                Catch ex As Data.SqlClient.SqlException
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End Using
        End If

        If iPicklistUID < 0 Then        'Insert new picklist record
            Dim row As DataRow

            ' Only QCode and DESCRIPTION are set. The UID comes from the database during the
            ' insert.
            row = tblPicklist.NewRow
            row("QCode") = Me.lupQCODE.Text
            row("DESCRIPTION") = Me.txtDescription.Text

            tblPicklist.Rows.Add(row)
            ' Sends the INSERT built by cmbPicklist for the new row and reads its new UID back into
            ' the row.
            daPicklist.Update(tblPicklist)

            Dim nrow As DataRow
            ' Items and the audit entry are saved only if the new row can be found again by the
            ' UID that was read back.
            nrow = tblPicklist.Rows.Find(row("UID"))
            If Not IsNothing(nrow) Then
                iCurrentRow = tblPicklist.Rows.IndexOf(nrow)
                ' The UID is turned into text and converted back to Integer by an implicit
                ' conversion.
                iPicklistUID = tblPicklist.Rows(iCurrentRow)("UID").ToString
                Call SavePicklistItems()
                Call AuditTrail("PICKLISTS", "A", "PICKLISTS", iPicklistUID, "ADDED PICKLIST " & Me.txtDescription.Text, "", "", "")
            End If

        Else
            ' Each field is written only when its value differs, so Update sends nothing for a
            ' header whose code and description are unchanged.
            Call UpdatePicklistField("QCode", lupQCODE.Text)
            Call UpdatePicklistField("DESCRIPTION", txtDescription.Text)
            daPicklist.Update(tblPicklist)
            Call SavePicklistItems()
            Call AuditTrail("PICKLISTS", "E", "PICKLISTS", iPicklistUID, "EDITED PICKLIST " & Me.txtDescription.Text, "EDITED A PICKLIST ITEM", "", "")
        End If

        ' iterate backward through open PHX forms and notify the ones that were involved
        For i = Application.OpenForms.Count - 1 To 0 Step -1
            Dim oForm = Application.OpenForms(i)
            ' Which reload runs depends on the quick code just saved. CATEGORY1, CATEGORY2 and
            ' ARSTATUS refresh patient forms, and POS refreshes billing and transaction-code
            ' forms. ARSTATUS on a billing form has an empty case.
            If TypeOf oForm Is frmPatient Then
                Dim f = CType(oForm, frmPatient)
                Select Case lupQCODE.Text
                    Case "CATEGORY1", "CATEGORY2"
                        f.LoadPatientCategories()
                    Case "ARSTATUS"
                        f.LoadARStatusCodeLookups()
                End Select
            ElseIf TypeOf oForm Is frmBilling Then
                Dim f = CType(oForm, frmBilling)
                Select Case lupQCODE.Text
                    Case "POS"
                        f.LoadPOSCodes(-1, -1)
                    Case "ARSTATUS"
                End Select
            ElseIf TypeOf oForm Is frmTransactionCodes Then
                Dim f = CType(oForm, frmTransactionCodes)
                Select Case lupQCODE.Text
                    Case "POS"
                        f.LoadPOSCodes()
                End Select
            End If
        Next

        ' A quick add\edit window closes after a save that reaches this point, while a browsing
        ' window stays open.
        If sPassedInQCode.ToUpper <> "" Then    'only close if this was a quick add\edit
            Me.Close()
        End If

        ' Marks the record as clean. Callers that saved before navigating check this to see that
        ' the save succeeded.
        Me.cmdSave.Enabled = False


    End Sub


    ''' <summary>
    ''' Writes sValue into sFieldName on the current row, but only when it differs from the current
    ''' text; DBNull counts as "". The value is converted by column type, and a "Changed X from A to
    ''' B" line is appended to sAuditDetails.
    ''' </summary>
    Private Sub UpdatePicklistField(ByVal sFieldName As String, ByVal sValue As String)


        Dim sCurrentval As String

        If tblPicklist.Columns.Contains(sFieldName) Then

            If IsDBNull(tblPicklist.Rows(iCurrentRow)(sFieldName)) Then 'We need to do some simple conversions for formatting so that if the old field is null then it gets treated an empty string or 0.
                sCurrentval = ""
            Else
                sCurrentval = tblPicklist.Rows(iCurrentRow)(sFieldName)
            End If
            Dim ColumnType As String = tblPicklist.Columns(sFieldName).DataType.ToString
            Select Case ColumnType

                ' True and False become 1 and 0 before the comparison. A stored 1 and a passed
                ' "True" therefore count as unchanged, and nothing is written.
                Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal" 'No Current Numeric fields in Phoenix this is for future usage
                    If sValue = "True" Then
                        sValue = "1"
                    ElseIf sValue = "False" Then
                        sValue = "0"
                    End If


            End Select

            If sCurrentval <> sValue Then

                Select Case tblPicklist.Columns(sFieldName).DataType.ToString
                    Case "System.DateTime"
                        ' A date column gets DBNull when the text does not parse as a date.
                        If IsDate(sValue) Then
                            tblPicklist.Rows(iCurrentRow)(sFieldName) = sValue
                        Else
                            tblPicklist.Rows(iCurrentRow)(sFieldName) = DBNull.Value
                        End If

                    Case "System.Byte", "System.Int32", "System.Int16", "System.Decimal"
                        If sValue = "True" Then
                            tblPicklist.Rows(iCurrentRow)(sFieldName) = 1
                        ElseIf sValue = "False" Then
                            tblPicklist.Rows(iCurrentRow)(sFieldName) = 0
                        ElseIf IsNumeric(sValue) Then
                            tblPicklist.Rows(iCurrentRow)(sFieldName) = sValue
                        Else
                            MsgBox("Unexpected Value of " & sValue & " for " & sFieldName)
                            Exit Sub
                        End If
                    Case "System.String"
                        ' Strings longer than the column are cut to MaxLength; with MaxLength 20,
                        ' a 25-character value keeps its first 20.
                        If tblPicklist.Columns(sFieldName).MaxLength < sValue.Length Then
                            tblPicklist.Rows(iCurrentRow)(sFieldName) = sValue.Substring(0, tblPicklist.Columns(sFieldName).MaxLength)
                        Else
                            tblPicklist.Rows(iCurrentRow)(sFieldName) = sValue
                        End If

                    ' A column of any other type is still written, after the message is shown.
                    Case Else

                        MsgBox(tblPicklist.Columns(sFieldName).DataType.ToString & " was an unexpected data type")
                        tblPicklist.Rows(iCurrentRow)(sFieldName) = sValue
                End Select

                ' The first change starts the text, and later ones follow on new lines. Two
                ' changed fields give two lines.
                If sAuditDetails = "" Then
                    sAuditDetails = "Changed " & sFieldName & " from " & sCurrentval & " to " & sValue
                Else
                    sAuditDetails = sAuditDetails & vbCrLf & "Changed " & sFieldName & " from " & sCurrentval & " to " & sValue
                End If

            End If

        Else
            MsgBox(sFieldName & " does not belong to the patient table")
        End If
    End Sub


    ''' <summary>
    ''' Walks the grid. Rows with a numeric UID are existing items, updated only where QCODE and/or
    ''' DESCRIPTION differ from the original columns. Rows without one are inserted when both code
    ''' and description are filled in. The first database error shows a message and stops the loop,
    ''' leaving later rows unsaved.
    ''' </summary>
    Private Sub SavePicklistItems()
        For Each row As DataGridViewRow In flxPicklistItems.Rows
            ' The grid's placeholder new row holds nothing to save.
            If Not row.IsNewRow Then
                'Try and update the items
                If IsNumeric(row.Cells(colUID.Index).Value) Then
                    ' Checking both-changed first, then code only, then description only gives
                    ' each item at most one UPDATE and one audit entry. Each audit entry is
                    ' written before its SQL runs.
                    If row.Cells(colQCode.Index).Value <> row.Cells(colOriginalQCode.Index).Value And row.Cells(colDescription.Index).Value <> row.Cells(colOriginalDescription.Index).Value Then
                        ' Code and description changed
                        sAuditDetails = "Changed picklist Item QCode from " & row.Cells(colOriginalQCode.Index).Value & " to " & row.Cells(colQCode.Index).Value
                        sAuditDetails = sAuditDetails & " and the Description from " & row.Cells(colOriginalDescription.Index).Value & " to " & row.Cells(colDescription.Index).Value
                        Call AuditTrail("PICKLISTS", "E", "PICKLISTS", iPicklistUID, "EDITED PICKLIST " & Me.txtDescription.Text, sAuditDetails, "", "")
                        Using cm As New SqlCommand("UPDATE PICKLIST_ITEMS SET QCODE=@QCODE, DESCRIPTION=@DESCRIPTION WHERE UID=@UID", cnLocal)
                            cm.Parameters.AddWithValue("@QCODE", row.Cells(colQCode.Index).Value)
                            cm.Parameters.AddWithValue("@DESCRIPTION", row.Cells(colDescription.Index).Value)
                            cm.Parameters.AddWithValue("@UID", row.Cells(colUID.Index).Value)
                            Try
                                cm.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        End Using
                    ElseIf row.Cells(colQCode.Index).Value <> row.Cells(colOriginalQCode.Index).Value Then
                        ' Code changed
                        sAuditDetails = "Changed picklist Item QCode from " & row.Cells(colOriginalQCode.Index).Value & " to " & row.Cells(colQCode.Index).Value
                        Call AuditTrail("PICKLISTS", "E", "PICKLISTS", iPicklistUID, "EDITED PICKLIST " & Me.txtDescription.Text, sAuditDetails, "", "")

                        Using cm As New SqlCommand("UPDATE PICKLIST_ITEMS SET QCODE=@QCODE WHERE UID=@UID", cnLocal)
                            cm.Parameters.AddWithValue("@QCODE", row.Cells(colQCode.Index).Value)
                            cm.Parameters.AddWithValue("@UID", row.Cells(colUID.Index).Value)
                            Try
                                cm.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        End Using

                    ElseIf row.Cells(colDescription.Index).Value <> row.Cells(colOriginalDescription.Index).Value Then
                        ' Description changed
                        sAuditDetails = "Changed the picklist item description from " & row.Cells(colOriginalDescription.Index).Value & " to " & row.Cells(colDescription.Index).Value
                        Call AuditTrail("PICKLISTS", "E", "PICKLISTS", iPicklistUID, "EDITED PICKLIST " & Me.txtDescription.Text, sAuditDetails, "", "")

                        Using cm As New SqlCommand("UPDATE PICKLIST_ITEMS SET DESCRIPTION=@DESCRIPTION WHERE UID=@UID", cnLocal)
                            cm.Parameters.AddWithValue("@DESCRIPTION", row.Cells(colDescription.Index).Value)
                            cm.Parameters.AddWithValue("@UID", row.Cells(colUID.Index).Value)
                            Try
                                cm.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        End Using
                    End If
                Else
                    ' Insert new item into the table
                    If Convert.ToString(row.Cells(colQCode.Index).Value) <> "" And Convert.ToString(row.Cells(colDescription.Index).Value) <> "" Then
                        sAuditDetails = "Inserted the picklist item " & row.Cells(colQCode.Index).Value & " with description " & row.Cells(colDescription.Index).Value
                        Call AuditTrail("PICKLISTS", "A", "PICKLISTS", iPicklistUID, "ADDED TO PICKLIST " & Me.txtDescription.Text, sAuditDetails, "", "")

                        ' SELECT @@IDENTITY returns the identity the insert just created on this
                        ' connection. It becomes the row's UID, so a later save treats the row as
                        ' an existing item.
                        Using cm As New SqlCommand("INSERT INTO [PICKLIST_ITEMS] ([QCODE],[DESCRIPTION],[PICKLIST_UID]) VALUES (@QCODE, @DESCRIPTION, @PICKLIST_UID); SELECT @@IDENTITY", cnLocal)
                            cm.Parameters.AddWithValue("@QCODE", row.Cells(colQCode.Index).Value)
                            cm.Parameters.AddWithValue("@DESCRIPTION", row.Cells(colDescription.Index).Value)
                            cm.Parameters.AddWithValue("@PICKLIST_UID", iPicklistUID)
                            Try
                                row.Cells(colUID.Index).Value = cm.ExecuteScalar()
                                ' Copying the current values into the original columns means the
                                ' next save sees no change for this item.
                                row.Cells(colOriginalQCode.Index).Value = row.Cells(colQCode.Index).Value
                                row.Cells(colOriginalDescription.Index).Value = row.Cells(colDescription.Index).Value
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Exit Sub
                            End Try
                        End Using
                    End If
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' The delete-button column removes a saved item from the database at once, apart from cmdSave.
    ''' Rows whose UID cell is not numeric are ignored here.
    ''' </summary>
    Private Sub flxPicklistItems_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles flxPicklistItems.CellContentClick
        If e.RowIndex > -1 AndAlso Me.flxPicklistItems.Rows(e.RowIndex).IsNewRow = False And e.ColumnIndex = Me.colDeleteItem.Index Then 'If it is a button on a row and it is not the new row then
            'check to see if item UID is numeric and item is in the database if it is then delete it from the database


            If IsNumeric(Me.flxPicklistItems.Rows(e.RowIndex).Cells(colUID.Index).Value) Then
                If MsgBox("Are you sure you wish to delete the picklist item " & Me.flxPicklistItems.Rows(e.RowIndex).Cells(colDescription.Index).Value & " with QCODE " & Me.flxPicklistItems.Rows(e.RowIndex).Cells(colQCode.Index).Value & "?", vbOKCancel + vbDefaultButton3 + vbAbortRetryIgnore, "Confirm delete item") = vbYes Then
                    Call AuditTrail("PICKLISTS", "D", "PICKLISTS", iPicklistUID, "DELETED PICKLIST ITEM " & Me.flxPicklistItems.Rows(e.RowIndex).Cells(colDescription.Index).Value & " with QCODE " & Me.flxPicklistItems.Rows(e.RowIndex).Cells(colQCode.Index).Value, "From Picklist UID " & iPicklistUID, "", "")
                    Using cm As New SqlCommand("DELETE FROM PICKLIST_ITEMS WHERE UID = @UID", cnLocal)
                        cm.Parameters.AddWithValue("@UID", Me.flxPicklistItems.Rows(e.RowIndex).Cells(colUID.Index).Value)
                        Try
                            cm.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            Exit Sub
                        End Try
                    End Using
                    ' The grid row is removed only after the DELETE has run without an exception.
                    Me.flxPicklistItems.Rows.RemoveAt(e.RowIndex)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Any change to an item cell, including typing into the new row, counts as an unsaved change.
    ''' </summary>
    Private Sub flxPicklistItems_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxPicklistItems.CellValueChanged
        Me.cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' In browse mode the caption follows the description, while quick mode keeps the caption set
    ''' in Load. Either way, the change enables save.
    ''' </summary>
    Private Sub txtDescription_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDescription.TextChanged
        If sPassedInQCode = "" Then Me.Text = "Picklists - " & Me.txtDescription.Text
        Me.cmdSave.Enabled = blnCanSave
    End Sub

    ''' <summary>
    ''' Applies the same save-enable rule as the description box.
    ''' </summary>
    Private Sub txtQCode_TextChanged(sender As System.Object, e As System.EventArgs)
        Me.cmdSave.Enabled = blnCanSave
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Call SaveFields()
    End Sub

    ''' <summary>
    ''' The grid reuses its editing controls, so the settings are applied each time a cell enters
    ''' edit. QCODE is forced to upper case with a limit of 20 characters, and the description keeps
    ''' normal case with a limit of 80.
    ''' </summary>
    Private Sub flxPicklistItems_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles flxPicklistItems.EditingControlShowing
        ' Cast the editing control to a TextBox
        If Me.flxPicklistItems.CurrentCell.ColumnIndex = Me.colDescription.Index Then
            txtItemDescription = TryCast(e.Control, TextBox)
            txtItemDescription.CharacterCasing = CharacterCasing.Normal
            txtItemDescription.MaxLength = 80
        ElseIf Me.flxPicklistItems.CurrentCell.ColumnIndex = Me.colQCode.Index Then
            txtItemQCode = TryCast(e.Control, TextBox)
            txtItemQCode.CharacterCasing = CharacterCasing.Upper
            txtItemQCode.MaxLength = 20
        End If
    End Sub

    ''' <summary>
    ''' Form-level keys: Escape closes without the unsaved-changes prompt, F2 saves only when there
    ''' are changes, and Insert adds a header only in browse mode.
    ''' </summary>
    Private Sub frmPicklists_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F2
                If Me.cmdSave.Enabled Then cmdSave_Click(sender, e)
            Case Keys.Insert
                If sPassedInQCode = "" Then
                    If Me.cmdAdd.Enabled Then cmdAdd_Click(sender, e)
                End If
        End Select
    End Sub

End Class
