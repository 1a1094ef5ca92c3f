''' <summary>
''' A patient lookup dialog that lists up to 200 active PATIENT rows and filters them by a prefix
''' match on one column chosen in cboSortBy. Load resets the shared state, builds the base SELECT,
''' fills the combo with its parallel strSearchFields array, restores the user's last column choice
''' from USER_SETTINGS and arms tmrFillDataTable. Text entered in the search box, whether typed,
''' sent from the grid or added by the on-screen key buttons, re-arms that timer, and its tick
''' rebuilds the WHERE clause and refills the grid. Rows always come back ordered by QCODE; the
''' combo chooses only the column searched. A chosen row is handed back through the globals
''' gloLookupResult and, for the "PATIENT" lookup, gloCurrentPatID, gloCurrentPatChart and
''' gloCurPatName.
''' </summary>
Public Class frmLookupPatients

    Dim strSQL As String
    Dim strSQLOrderBy As String
    Dim intSearchByIndex As Short
    Dim strSQLWhere As String
    Dim strSearchField As String
    ''' <summary>
    ''' Holds 11 slots, indexes 0 to 10, of which Load fills 0 to 3. Each slot matches the cboSortBy
    ''' item at the same index, and cboSortBy_SelectedIndexChanged relies on that match.
    ''' </summary>
    Dim strSearchFields(10) As String
    ''' <summary>
    ''' Load sets this to Nothing, which hides cmdAdd and cmdEdit; both handlers return at once
    ''' while it is Nothing.
    ''' </summary>
    Dim frmAddEditForm As Form

    Public SQL As String = ""

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub tmrFillDataTable_Tick(sender As Object, e As EventArgs) Handles tmrFillDataTable.Tick
        Dim dtaRowCopy As DataGridViewRow

        ' Switching the timer off first means each re-arm gives a single reload, not one on every
        ' interval.
        tmrFillDataTable.Enabled = False

        ' Example: with strSearchField "LNAME" and search text "Smi", the clause ends "LNAME Like
        ' @SearchFor" and the parameter is "Smi%", which matches last names that begin with Smi.
        ' The column name comes from strSearchFields, never from the typed text.
        If Me.txtSearchFor.Text <> "" And strSearchField <> "" Then
            strSQLWhere = " WHERE (INACTIVE=0 OR INACTIVE IS NULL) AND " & strSearchField & " Like @SearchFor"
            flxPatients.Refresh()
        Else
            strSQLWhere = " WHERE (INACTIVE=0 OR INACTIVE IS NULL) "
        End If

        ' Rows are cleared before the query runs, so the grid is left empty when nothing matches
        ' or the query fails.
        Me.flxPatients.Rows.Clear()

        ' Builds e.g. "SELECT TOP 200 ... FROM PATIENT WHERE ... ORDER BY QCODE", so the 200-row
        ' cap keeps the first rows by QCODE.
        Using command As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL & strSQLWhere & strSQLOrderBy, cnLocal)
            ' The parameter is added even when the unfiltered WHERE does not reference it.
            command.Parameters.AddWithValue("@SearchFor", Me.txtSearchFor.Text & "%")
            Try
                Using reader = command.ExecuteReader()

                    If reader.HasRows Then
                        ' The grid stays hidden while rows are added one by one, and is shown
                        ' again after the loop.
                        Me.flxPatients.Visible = False

                        While reader.Read()
                            dtaRowCopy = New DataGridViewRow
                            ' CreateCells sizes the row to the grid's columns. Values are then
                            ' placed by each column's Index, so the SELECT column order does not
                            ' matter here.
                            dtaRowCopy.CreateCells(flxPatients)
                            dtaRowCopy.Cells(colAddress.Index).Value = reader.Item("ADDRESS").ToString
                            dtaRowCopy.Cells(colCity.Index).Value = reader.Item("CITY").ToString
                            dtaRowCopy.Cells(colDOB.Index).Value = reader.Item("DOB").ToString
                            dtaRowCopy.Cells(colFNAME.Index).Value = reader.Item("FNAME").ToString
                            dtaRowCopy.Cells(colLNAME.Index).Value = reader.Item("LNAME").ToString
                            dtaRowCopy.Cells(colQCODE.Index).Value = reader.Item("QCODE").ToString
                            dtaRowCopy.Cells(colState.Index).Value = reader.Item("State").ToString
                            ' UID is stored as the raw reader value, not as a string like the
                            ' other cells.
                            dtaRowCopy.Cells(colUID.Index).Value = reader.Item("UID")
                            flxPatients.Rows.AddRange(dtaRowCopy)
                        End While
                        Me.flxPatients.Visible = True
                    End If

                    Me.flxPatients.AutoResizeColumns()
                End Using
            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
            End Try
        End Using
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' gloLookupResult is still "" from Load, so the caller gets no selection. Closing a form
        ' opened with ShowDialog returns Cancel.
        gloLookupFile = ""
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim strChart As String = ""

        ' With an empty grid the form closes and gloLookupResult stays "".
        If Me.flxPatients.RowCount = 0 Then Me.Close() : Exit Sub

        ' Cells are read by position here, unlike the fill, which writes by column Index.
        ' Positions 0, 1, 2 and 8 must therefore stay in step with the designer's column order.
        gloLookupResult = flxPatients.CurrentRow.Cells(0).Value

        ' A value containing "---" is refused: the result is cleared and the form stays open.
        If InStr(1, gloLookupResult, "---") > 0 Then gloLookupResult = "" : Exit Sub

        If UCase(gloLookupFile) = "PATIENT" Then
            gloCurrentPatID = flxPatients.CurrentRow.Cells(8).Value
            gloCurrentPatChart = flxPatients.CurrentRow.Cells(0).Value
            ' Builds the name as "<cell 1>, <cell 2>".
            gloCurPatName = flxPatients.CurrentRow.Cells(1).Value & ", " & flxPatients.CurrentRow.Cells(2).Value
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmLookupPatients_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

    Private Sub frmLookupPatients_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                cmdCancel_Click(Me.cmdCancel, New System.EventArgs())
            Case Keys.Enter
                ' Enter goes through the grid click handler, so it acts as OK only when
                ' multi-select is off.
                dtaGrid_Click(flxPatients, New System.EventArgs())
            Case Keys.Down
                With Me.flxPatients
                    If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index < .RowCount - 1 Then
                        ' Selected does not change CurrentRow, so the next line still adds 1 to
                        ' the old index. Setting CurrentCell then moves CurrentRow, and the scroll
                        ' line puts the new row at the top of the view.
                        .Rows(.CurrentRow.Index + 1).Selected = True
                        .CurrentCell = .Rows(.CurrentRow.Index + 1).Cells(0)
                        .FirstDisplayedScrollingRowIndex = .CurrentRow.Index
                    End If
                End With

            Case Keys.Up
                With Me.flxPatients
                    If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index > 0 Then
                        .Rows(.CurrentRow.Index - 1).Selected = True
                        .CurrentCell = .Rows(.CurrentRow.Index - 1).Cells(0)
                        .FirstDisplayedScrollingRowIndex = .CurrentRow.Index
                    End If
                End With

            Case Keys.PageDown
                With Me.flxPatients
                    ' Moves nine rows only when the target exists, with no clamping. Example: with
                    ' 20 rows and the current row at 15, the target 24 is out of range and nothing
                    ' moves.
                    If .CurrentRow IsNot Nothing AndAlso (.CurrentRow.Index + 9) < .RowCount Then
                        .Rows(.CurrentRow.Index + 9).Selected = True
                        .CurrentCell = .Rows(.CurrentRow.Index + 9).Cells(0)
                        .FirstDisplayedScrollingRowIndex = .CurrentRow.Index
                    End If
                End With

            Case Keys.PageUp
                With Me.flxPatients
                    ' Moves nine rows up only when the target index is 0 or more; closer to the
                    ' top, the key does nothing.
                    If .CurrentRow IsNot Nothing AndAlso (.CurrentRow.Index - 9) >= 0 Then
                        .Rows(.CurrentRow.Index - 9).Selected = True
                        .CurrentCell = .Rows(.CurrentRow.Index - 9).Cells(0)
                        .FirstDisplayedScrollingRowIndex = .CurrentRow.Index
                    End If
                End With

        End Select
    End Sub

    Private Sub frmLookupPatients_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim nLookupIndex As Short = 0
        Me.CenterToScreen()

        For intRow As Integer = 0 To 10
            strSearchFields(intRow) = ""
        Next

        frmAddEditForm = Nothing

        flxPatients.DataSource = Nothing
        Me.cboSortBy.Items.Clear()

        '--Clear out the results var...
        gloLookupResult = ""
        strSQLOrderBy = ""
        Me.txtSearchFor.Text = ""
        Me.txtSearchFor.Visible = True
        Me.cboSortBy.Visible = True

        ' Setting Checked raises CheckedChanged, which keeps the grid's MultiSelect in step.
        Me.ckMultiSelect.Checked = False
        ' A gloLookupMultiSelect above 0 offers the multi-select checkbox, and above 1 also
        ' pre-checks it.
        If gloLookupMultiSelect > 0 Then
            Me.ckMultiSelect.Visible = True
            If gloLookupMultiSelect > 1 Then Me.ckMultiSelect.Checked = True
        Else
            Me.ckMultiSelect.Visible = False
        End If

        ' Reset after use, so each caller must set it again before opening the lookup.
        gloLookupMultiSelect = -1

        '--Start building the SQL statement...
        strSQLWhere = ""

        ' Style 101 turns DOB into mm/dd/yyyy text before it reaches the grid.
        strSQL = "SELECT TOP 200 QCODE, LNAME, FNAME, CONVERT(VARCHAR(10),DOB,101) as DOB, Address, City, State, Zip, UID FROM PATIENT"
        strSQLWhere = " WHERE (INACTIVE=0 OR INACTIVE IS NULL) "
        strSQLOrderBy = " ORDER BY QCODE"

        '--Populate the sort by combo box...
        Me.cboSortBy.Items.Add("Chart")
        ' Each column name goes in at the same index as its combo item.
        strSearchFields(0) = "QCODE"
        Me.cboSortBy.Items.Add("Last Name")
        strSearchFields(1) = "LNAME"
        Me.cboSortBy.Items.Add("First Name")
        strSearchFields(2) = "FNAME"
        Me.cboSortBy.Items.Add("Address")
        strSearchFields(3) = "Address"

        ' Reads the saved combo index for this lookup file and user, both upper-cased to match how
        ' cboSortBy_SelectedIndexChanged stores them. This read must come before SelectedIndex is
        ' set below, because every index change rewrites that row.
        Using command As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT INT_VALUE FROM USER_SETTINGS WHERE AREA='LOOKUP' AND SELECTION=@Selection AND USER_CODE = @UserCode;", cnLocal)
            command.Parameters.AddWithValue("@Selection", gloLookupFile.ToUpper)
            command.Parameters.AddWithValue("@UserCode", frmMain2.lblCurrentUser.Text.ToUpper)
            Try
                Using reader = command.ExecuteReader()
                    While reader.Read
                        ' Non-numeric values are skipped; if several rows come back, the last
                        ' numeric one wins.
                        If IsNumeric(reader(0)) Then nLookupIndex = reader(0)
                    End While
                End Using
            Catch ex As SqlClient.SqlException
                MsgBox(ex.Message)
            End Try
        End Using

        ' Defaults to Last Name. This raises SelectedIndexChanged, which saves 1 and sets
        ' strSearchField.
        Me.cboSortBy.SelectedIndex = 1

        ' Restores the saved index only when it is above 0 and within the items. Example: saved 3
        ' with 4 items gives Address; saved 5 keeps Last Name. A saved 0 looks the same as no row,
        ' so Last Name is used.
        If nLookupIndex > 0 And Me.cboSortBy.Items.Count >= (nLookupIndex + 1) Then Me.cboSortBy.SelectedIndex = nLookupIndex

        '--Enable/Disable Addnew/Edit... depending...
        If frmAddEditForm Is Nothing Then
            Me.cmdAdd.Visible = False
            Me.cmdEdit.Visible = False
        Else
            Me.cmdAdd.Visible = True
            Me.cmdEdit.Visible = True
        End If

        If cboSortBy.SelectedIndex < 0 Then
            If cboSortBy.Items.Count > 0 Then
                cboSortBy.SelectedIndex = 0
            End If
        End If

        ' The first fill runs on the timer tick, after Load has returned.
        tmrFillDataTable.Enabled = True


    End Sub

    Private Sub txtSearchFor_TextChanged(sender As Object, e As EventArgs) Handles txtSearchFor.TextChanged
        ' The reload is deferred to the next timer tick rather than run on this keystroke.
        tmrFillDataTable.Enabled = True
    End Sub

    Private Sub dtaGrid_Click(sender As Object, e As EventArgs) Handles flxPatients.Click
        ' With multi-select checked, clicks only select rows and do not close the form.
        If Me.ckMultiSelect.Checked = False Then cmdOK_Click(Me.cmdOK, New System.EventArgs())
    End Sub

    Private Sub dtaGrid_KeyPress(sender As Object, e As KeyPressEventArgs) Handles flxPatients.KeyPress
        ' Letters and digits are appended and Backspace removes the last character. Other keys
        ' leave the text unchanged.
        If e.KeyChar >= "A" And e.KeyChar <= "Z" Then
            txtSearchFor.Text = txtSearchFor.Text & e.KeyChar
        ElseIf e.KeyChar >= "0" And e.KeyChar <= "9" Then
            txtSearchFor.Text = txtSearchFor.Text & e.KeyChar
        ElseIf e.KeyChar >= "a" And e.KeyChar <= "z" Then
            txtSearchFor.Text = txtSearchFor.Text & e.KeyChar
        ElseIf e.KeyChar = ControlChars.Back Then
            If Len(txtSearchFor.Text) > 0 Then
                txtSearchFor.Text = txtSearchFor.Text.Substring(0, Len(txtSearchFor.Text) - 1)
            End If
        End If

        ' Arms the reload timer even when the key left the text unchanged.
        txtSearchFor_TextChanged(txtSearchFor, New System.EventArgs())
    End Sub

    Private Sub cboSortBy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSortBy.SelectedIndexChanged
        ' This local strSQL hides the form-level strSQL, so the lookup query built in Load is not
        ' touched here.
        Dim strSQL As String = ""

        If cboSortBy.SelectedIndex > -1 Then
            ' The DELETE then INSERT batch keeps one row per user, area and lookup file. The new
            ' index is written into the SQL as an integer literal.
            strSQL = "DELETE FROM USER_SETTINGS WHERE USER_CODE = @UserCode AND AREA='LOOKUP' AND SELECTION = @Selection;" & vbCrLf
            strSQL = strSQL & "INSERT INTO [USER_SETTINGS] ([USER_CODE],[AREA],[SELECTION],[INT_VALUE],[STR_VALUE]) " &
                                "VALUES (@UserCode, 'LOOKUP', @Selection, " & cboSortBy.SelectedIndex & ", '');"

            Using command As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, cnLocal)
                command.Parameters.AddWithValue("@UserCode", frmMain2.lblCurrentUser.Text.ToUpper)
                command.Parameters.AddWithValue("@Selection", gloLookupFile.ToUpper)
                Try
                    command.ExecuteNonQuery()
                Catch ex As SqlClient.SqlException
                    MsgBox(ex.Message)
                End Try
            End Using

            ' The index picks the column from strSearchFields. Clearing the text raises
            ' TextChanged, which re-arms the timer; the reload then runs unfiltered.
            strSearchField = strSearchFields(cboSortBy.SelectedIndex)
            txtSearchFor.Text = ""
        End If
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If frmAddEditForm Is Nothing Then Exit Sub

        ' Tells the dialog which mode to open in. Afterward, a non-empty gloLookupResult becomes
        ' the search text, which reloads the grid filtered to it.
        gloFormLoadModifier = "AddNew"
        frmAddEditForm.ShowDialog()

        If gloLookupResult <> "" Then
            tmrFillDataTable.Enabled = True
            txtSearchFor.Text = gloLookupResult
        End If
    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        If frmAddEditForm Is Nothing Then Exit Sub

        gloFormLoadModifier = "Edit"
        ' The current row's first cell is passed to the dialog through gloLookupResult.
        gloLookupResult = Me.flxPatients.CurrentRow.Cells(0).Value

        frmAddEditForm.ShowDialog()

        If gloLookupResult <> "" Then
            tmrFillDataTable.Enabled = True
            txtSearchFor.Text = gloLookupResult
        End If
    End Sub

    Private Sub cmdKeyboard_Click(sender As Object, e As EventArgs) Handles cmdKeyboard.Click
        ' Toggles between 328 and 439 pixels; any other current height switches to 328.
        If Me.Height = 328 Then
            Me.Height = 439
        Else
            Me.Height = 328
        End If
    End Sub

    Private Sub AddKeyText(ByVal strText As String)
        ' Appending raises TextChanged, so each key button also re-arms the reload timer.
        txtSearchFor.Text = txtSearchFor.Text & strText
    End Sub

    ''' <summary>
    ''' Each on-screen key button appends its one character through AddKeyText.
    ''' </summary>
    Private Sub cmdQ_Click(sender As Object, e As EventArgs) Handles cmdQ.Click
        AddKeyText("Q")
    End Sub

    Private Sub cmdW_Click(sender As Object, e As EventArgs) Handles cmdW.Click
        AddKeyText("W")
    End Sub

    Private Sub cmdE_Click(sender As Object, e As EventArgs) Handles cmdE.Click
        AddKeyText("E")
    End Sub

    Private Sub cmdR_Click(sender As Object, e As EventArgs) Handles cmdR.Click
        AddKeyText("R")
    End Sub

    Private Sub cmdT_Click(sender As Object, e As EventArgs) Handles cmdT.Click
        AddKeyText("T")
    End Sub

    Private Sub cmdY_Click(sender As Object, e As EventArgs) Handles cmdY.Click
        AddKeyText("Y")
    End Sub

    Private Sub cmdU_Click(sender As Object, e As EventArgs) Handles cmdU.Click
        AddKeyText("U")
    End Sub

    Private Sub cmdI_Click(sender As Object, e As EventArgs) Handles cmdI.Click
        AddKeyText("I")
    End Sub

    Private Sub cmdO_Click(sender As Object, e As EventArgs) Handles cmdO.Click
        AddKeyText("O")
    End Sub

    Private Sub cmdP_Click(sender As Object, e As EventArgs) Handles cmdP.Click
        AddKeyText("P")
    End Sub

    Private Sub cmd7_Click(sender As Object, e As EventArgs) Handles cmd7.Click
        AddKeyText("7")
    End Sub

    Private Sub cmd8_Click(sender As Object, e As EventArgs) Handles cmd8.Click
        AddKeyText("8")
    End Sub

    Private Sub cmd9_Click(sender As Object, e As EventArgs) Handles cmd9.Click
        AddKeyText("9")
    End Sub

    Private Sub cmdA_Click(sender As Object, e As EventArgs) Handles cmdA.Click
        AddKeyText("A")
    End Sub

    Private Sub cmdS_Click(sender As Object, e As EventArgs) Handles cmdS.Click
        AddKeyText("S")
    End Sub

    Private Sub cmdD_Click(sender As Object, e As EventArgs) Handles cmdD.Click
        AddKeyText("D")
    End Sub

    Private Sub cmdF_Click(sender As Object, e As EventArgs) Handles cmdF.Click
        AddKeyText("F")
    End Sub

    Private Sub cmdG_Click(sender As Object, e As EventArgs) Handles cmdG.Click
        AddKeyText("G")
    End Sub

    Private Sub cmdH_Click(sender As Object, e As EventArgs) Handles cmdH.Click
        AddKeyText("H")
    End Sub

    Private Sub cmdJ_Click(sender As Object, e As EventArgs) Handles cmdJ.Click
        AddKeyText("J")
    End Sub

    Private Sub cmdK_Click(sender As Object, e As EventArgs) Handles cmdK.Click
        AddKeyText("K")
    End Sub

    Private Sub cmdL_Click(sender As Object, e As EventArgs) Handles cmdL.Click
        AddKeyText("L")
    End Sub

    Private Sub cmd4_Click(sender As Object, e As EventArgs) Handles cmd4.Click
        AddKeyText("4")
    End Sub

    Private Sub cmd5_Click(sender As Object, e As EventArgs) Handles cmd5.Click
        AddKeyText("5")
    End Sub

    Private Sub cmd6_Click(sender As Object, e As EventArgs) Handles cmd6.Click
        AddKeyText("6")
    End Sub

    Private Sub cmdZ_Click(sender As Object, e As EventArgs) Handles cmdZ.Click
        AddKeyText("Z")
    End Sub

    Private Sub cmdX_Click(sender As Object, e As EventArgs) Handles cmdX.Click
        AddKeyText("X")
    End Sub

    Private Sub cmdC_Click(sender As Object, e As EventArgs) Handles cmdC.Click
        AddKeyText("C")
    End Sub

    Private Sub cmdV_Click(sender As Object, e As EventArgs) Handles cmdV.Click
        AddKeyText("V")
    End Sub

    Private Sub cmdB_Click(sender As Object, e As EventArgs) Handles cmdB.Click
        AddKeyText("B")
    End Sub

    Private Sub cmdN_Click(sender As Object, e As EventArgs) Handles cmdN.Click
        AddKeyText("N")
    End Sub

    Private Sub cmdM_Click(sender As Object, e As EventArgs) Handles cmdM.Click
        AddKeyText("M")
    End Sub

    Private Sub cmd0_Click(sender As Object, e As EventArgs) Handles cmd0.Click
        AddKeyText("0")
    End Sub

    Private Sub cmd1_Click(sender As Object, e As EventArgs) Handles cmd1.Click
        AddKeyText("1")
    End Sub

    Private Sub cmd2_Click(sender As Object, e As EventArgs) Handles cmd2.Click
        AddKeyText("2")
    End Sub

    Private Sub cmd3_Click(sender As Object, e As EventArgs) Handles cmd3.Click
        AddKeyText("3")
    End Sub

    Private Sub cmdDecimal_Click(sender As Object, e As EventArgs) Handles cmdDecimal.Click
        ' "." can come only from this button; the grid's KeyPress handler does not accept it.
        AddKeyText(".")
    End Sub

    Private Sub ckMultiSelect_CheckedChanged(sender As Object, e As EventArgs) Handles ckMultiSelect.CheckedChanged
        ' Mirrors the checkbox onto the grid. The checkbox also decides whether a grid click acts
        ' as OK.
        If Me.ckMultiSelect.Checked = True Then
            Me.flxPatients.MultiSelect = True
            Exit Sub
        End If
        Me.flxPatients.MultiSelect = False
    End Sub
End Class
