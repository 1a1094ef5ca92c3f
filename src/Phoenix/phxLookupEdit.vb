' Extends the DevExpress lookup editor with upper-case type-ahead, a contains search across
' several columns in the popup, and optional Insert and Edit buttons that raise QuickAdd and
' QuickEdit for the host form to handle. The constructor sets editor defaults, builds the buttons
' and wires private handlers to the base control's events. Text captured on each value change is
' kept in _currentSearchText, which the popup filter reads to build its criteria. Search mode
' switches to AutoSuggest on F3 or when the popup opens with search text, and back to AutoComplete
' on close. SaveStateChanged is raised whenever the value changes or is cleared with Delete.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

''' <summary>
''' DevExpress LookUpEdit with popup search, Quick Add, and Quick Edit.
''' </summary>
Public Class phxLookupEdit
    Inherits DevExpress.XtraEditors.LookUpEdit

    ' ── State: current search text (used for popup filtering) ────────
    Private _currentSearchText As [String] = ""
    ''' <summary>
    ''' Backing fields for the two button properties; RebuildButtons reads these fields rather than
    ''' the properties.
    ''' </summary>
    Private _showEditButton As Boolean = False
    Private _showInsertButton As Boolean = False

    ''' <summary>
    ''' Each entry is placed in brackets inside a Contains criterion, so entries must be column
    ''' names of the popup data source.
    ''' </summary>
    <ComponentModel.Category("phxLookupOptions")>
    <ComponentModel.Description("Column names to include in the popup search filter.")>
    Public Property SearchColumns() As String() = New String() {"QCODE", "DISPLAY_NAME"}

    <ComponentModel.Category("phxLookupOptions")>
    <ComponentModel.Description("Show an Edit button on the control.")>
    Public Property ShowEditButton As Boolean
        Get
            Return _showEditButton
        End Get
        Set(value As Boolean)
            ' The field must be stored before rebuilding, because RebuildButtons reads the field
            ' and not the setter's argument.
            _showEditButton = value
            RebuildButtons()
        End Set
    End Property

    <ComponentModel.Category("phxLookupOptions")>
    <ComponentModel.Description("Show an Insert button on the control.")>
    Public Property ShowInsertButton As Boolean
        Get
            Return _showInsertButton
        End Get
        Set(value As Boolean)
            _showInsertButton = value
            RebuildButtons()
        End Set
    End Property


    ''' <summary>
    ''' Both the Insert key and the Insert button pass a new, empty AddNewValueEventArgs.
    ''' </summary>
    <ComponentModel.Category("phxLookupOptions")>
    <ComponentModel.Description("Fired when Insert is pressed or the Insert button is clicked.")>
    Public Event QuickAdd(sender As Object, e As AddNewValueEventArgs)

    ''' <summary>
    ''' From Ctrl+E the event args are Nothing, while from the Edit button they carry the pressed
    ''' button, so handlers must allow for both.
    ''' </summary>
    <ComponentModel.Category("phxLookupOptions")>
    <ComponentModel.Description("Fired when Ctrl+E is pressed or the Edit button is clicked.")>
    Public Event QuickEdit(sender As Object, e As ButtonPressedEventArgs)

    <ComponentModel.Category("phxLookupOptions")>
    <ComponentModel.Description("Fired after EditValueChanged so the host form can refresh cmdSave.")>
    Public Event SaveStateChanged(sender As Object, e As EventArgs)

    <ComponentModel.Category("phxLookupOptions")>
    <ComponentModel.Description("Friendly name of what this lookup represents (e.g. 'Referring Patient'). Used to build Quick Add screen titles.")>
    Public Property FriendlyName As String = ""

    ''' <summary>Optional callback to refresh the data source</summary>
    <ComponentModel.Browsable(False)>
    Public Property RefreshDataSourceAction As System.Action = Nothing

    Public Sub New()

        MyBase.New()

        ' In design mode the defaults, buttons and handlers are all skipped, leaving a plain
        ' LookUpEdit.
        If Me.DesignMode Then Exit Sub

        Me.EnterMoveNextControl = False
        Me.Properties.AllowMouseWheel = True
        Me.Properties.SelectFirstRowOnEnterKey = DevExpress.Utils.DefaultBoolean.True
        Me.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
        Me.Properties.TextEditStyle = TextEditStyles.Standard
        ' Because typed text is upper-cased, the search text later used by the popup filter is
        ' upper case too.
        Me.Properties.CharacterCasing = CharacterCasing.Upper
        Me.Properties.NullText = ""

        ' Build buttons
        RebuildButtons()

        ' ── Internal event wiring ──
        AddHandler Me.GotFocus, AddressOf OnGotFocus_Internal
        AddHandler Me.KeyDown, AddressOf OnKeyDown_Internal
        AddHandler Me.PopupFilter, AddressOf OnPopupFilter_Internal
        AddHandler Me.EditValueChanged, AddressOf OnEditValueChanged_Internal
        AddHandler Me.CloseUp, AddressOf OnCloseUp_Internal
        AddHandler Me.QueryPopUp, AddressOf OnQueryPopUp_Internal
        AddHandler Me.ButtonClick, AddressOf OnButtonClick_Internal

    End Sub

    Private Sub RebuildButtons()

        ' Clearing first means repeated property sets never duplicate buttons, and the drop-down
        ' button is always re-added as the first button.
        Me.Properties.Buttons.Clear()

        Dim btnDropDown As EditorButton = New EditorButton(ButtonPredefines.Combo)
        Me.Properties.Buttons.Add(btnDropDown)

        If _showInsertButton Then
            Dim btnInsert As New EditorButton(ButtonPredefines.Plus)
            ' OnButtonClick_Internal matches on this caption, so it must stay identical to the
            ' Case label there.
            btnInsert.Caption = "Insert"
            Me.Properties.Buttons.Add(btnInsert)
        End If

        If _showEditButton Then
            Dim btnEdit As New EditorButton(ButtonPredefines.Glyph)
            btnEdit.Image = My.Resources.Resources.edit16
            ' Must match the "Edit" Case label in OnButtonClick_Internal.
            btnEdit.Caption = "Edit"
            Me.Properties.Buttons.Add(btnEdit)
        End If

    End Sub

    ''' <summary>Select all text on focus.</summary>
    Private Sub OnGotFocus_Internal(sender As [Object], e As EventArgs)
        Me.SelectAll()
    End Sub

    ''' <summary>Handle Delete (clear value), F3 (switch to AutoSuggest), INS, Ctrl+E.</summary>
    Private Sub OnKeyDown_Internal(sender As [Object], e As KeyEventArgs)

        Select Case e.KeyCode

            Case Keys.Delete
                ' Only clear the value when the user selected all the text
                If Me.SelectionLength = Me.Text.Length AndAlso Me.Text.Length > 0 Then
                    Me.EditValue = Nothing
                    RaiseEvent SaveStateChanged(Me, EventArgs.Empty)
                    e.Handled = True
                End If

            Case Keys.F3
                ' F3 starts a fresh search by emptying both the stored search text and the visible
                ' text before opening the popup in AutoSuggest mode; OnCloseUp_Internal restores
                ' AutoComplete afterwards.
                _currentSearchText = ""
                Me.Text = ""
                Me.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoSuggest
                Me.ShowPopup()

            Case Keys.Insert
                RaiseEvent QuickAdd(Me, New AddNewValueEventArgs())

            Case Keys.E
                If e.Control Then
                    RaiseEvent QuickEdit(Me, Nothing)
                End If

            Case Keys.Up, Keys.Down
                ' Marking arrow keys handled while the popup is closed stops the editor from
                ' acting on them.
                If Not Me.IsPopupOpen Then
                    e.Handled = True
                End If
        End Select

    End Sub

    ''' <summary>Build the popup search filter across the configured columns.</summary>
    Private Sub OnPopupFilter_Internal(sender As Object, e As DevExpress.XtraEditors.Controls.PopupFilterEventArgs)

        ' With no search text or no columns, the criteria is left as the editor set it.
        If [String].IsNullOrEmpty(_currentSearchText) Then Exit Sub
        If SearchColumns Is Nothing OrElse SearchColumns.Length = 0 Then Exit Sub

        ' Doubling single quotes keeps the text inside the criteria string literal, so O'NEIL
        ' becomes O''NEIL.
        Dim safeSearch As String = _currentSearchText.Replace("'", "''")

        ' With the default columns and search ABC, the joined string is Contains([QCODE], 'ABC')
        ' OR Contains([DISPLAY_NAME], 'ABC'), so a row matches when either column contains the
        ' text.
        Dim filters As String() = Array.ConvertAll(SearchColumns,
    Function(col) String.Format("Contains([{0}], '{1}')", col, safeSearch))

        e.Criteria = DevExpress.Data.Filtering.CriteriaOperator.Parse(String.Join(" OR ", filters))

    End Sub

    ''' <summary>Track typed text for popup filtering and notify host form of state change.</summary>
    Private Sub OnEditValueChanged_Internal(sender As Object, e As EventArgs)

        ' This is the only place search text is captured, and it is the displayed text at the
        ' moment the value changes.
        _currentSearchText = Me.Text
        RaiseEvent SaveStateChanged(Me, EventArgs.Empty)

    End Sub

    ''' <summary>Restore AutoComplete mode when popup closes.</summary>
    Private Sub OnCloseUp_Internal(sender As Object, e As CloseUpEventArgs)
        Me.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete
    End Sub

    ''' <summary>Switch to AutoSuggest mode for search-as-you-type popup when search text exists.</summary>
    Private Sub OnQueryPopUp_Internal(sender As Object, e As System.ComponentModel.CancelEventArgs)

        ' Only non-empty search text changes the mode, so opening with no search text keeps the
        ' current mode.
        If Not [String].IsNullOrEmpty(_currentSearchText) Then
            Me.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoSuggest
        End If

    End Sub

    ''' <summary>Handle Insert and Edit button clicks.</summary>
    Private Sub OnButtonClick_Internal(sender As Object, e As ButtonPressedEventArgs)

        ' Buttons are identified by caption; the drop-down button has no caption here and so
        ' matches neither case.
        Select Case e.Button.Caption
            Case "Insert"
                RaiseEvent QuickAdd(Me, New AddNewValueEventArgs())

            Case "Edit"
                ' Edit fires only for a numeric value of zero or more, so a value of 5 raises
                ' QuickEdit while -1 or a non-numeric value does not; the Ctrl+E path has no such
                ' check.
                If IsNumeric(Me.EditValue) AndAlso Me.EditValue > -1 Then
                    RaiseEvent QuickEdit(Me, e)
                End If
        End Select

    End Sub

End Class
