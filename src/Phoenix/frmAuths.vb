' Edits one authorization record in the AUTHS table for the current patient and case. Load reads
' the record whose key arrives in gloAuthID through a SqlDataAdapter with generated commands and
' fills the controls. Apply either inserts a new row and reloads it, or writes the edited controls
' back into the loaded row and updates it through the adapter. Every edit to a field enables
' Apply, and saving disables it again, so OK only saves when something changed. The remaining
' count and the text box and picker for the expiry date are kept in step by their change handlers.
Option Strict Off
Option Explicit On

Imports Phoenix.modMain
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Friend Class frmAuths

    ''' <summary>
    ''' Holds at most the one AUTHS row being edited. It stays Nothing until Load finds a numeric ID
    ''' or Apply inserts a row.
    ''' </summary>
    Dim tblData As DataTable
    ''' <summary>
    ''' Its generated update command is what writes the edited row back in the update path of Apply,
    ''' so it must be built from the same SELECT that filled tblData.
    ''' </summary>
    Dim da As SqlDataAdapter
    Dim cmb As SqlCommandBuilder

    ''' <summary>
    ''' Resetting the up-down values raises their ValueChanged handlers, which enable Apply; Load
    ''' disables it again at its end.
    ''' </summary>
    Private Sub ClearFields()
        txtAuth.Text = ""
        txtNote.Text = ""
        dtpExpires.Value = Today
        txtExpirationDate.Text = ""
        udAllowed.Value = 0
        udUsed.Value = 0
        lblID.Text = ""
        lblPt.Text = ""
        lblInsType.Text = ""
    End Sub

    Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click

        ' Both counts are Short, so a control value outside -32768 to 32767 fails on assignment;
        ' empty or non-numeric values fall back to 0.
        Dim Allowed As Short
        Dim Used As Short

        If Len(udAllowed.Value) = 0 Then
            Allowed = 0
        ElseIf Not IsNumeric(udAllowed.Value) Then
            Allowed = 0
        Else
            Allowed = udAllowed.Value
        End If

        If Len(udUsed.Value) = 0 Then
            Used = 0
        ElseIf Not IsNumeric(udUsed.Value) Then
            Used = 0
        Else
            Used = udUsed.Value
        End If

        ' An empty ID, or an ID whose record no longer exists, means a new record, so it is
        ' inserted. Otherwise the loaded row is updated, which needs tblData and da and at least one row.
        If lblID.Text <> "" AndAlso tblData.Rows.Count = 0 Then lblID.Text = ""
        ' The ID text is empty when Load got no ID, and then tblData is still Nothing. The AndAlso
        ' above keeps that case from being dereferenced.
        If lblID.Text = "" Then
            'Insert code
            Using cmdSQL As New SqlCommand("INSERT INTO [AUTHS] ([PATID],[CASEID],[INSTYPE],[AUTHNUM],[NOTE],[EXPIRES],[ALLOWED],[USED]) VALUES (@PATID, @CASEID, @INSTYPE, @AUTHNUM, @NOTE, @EXPIRES, @ALLOWED, @USED); SELECT SCOPE_IDENTITY()", cnLocal)
                cmdSQL.Parameters.AddWithValue("@PATID", gloCurrentPatID)
                cmdSQL.Parameters.AddWithValue("@CASEID", gloCurrentCaseID)
                cmdSQL.Parameters.AddWithValue("@INSTYPE", lblInsType.Text)
                cmdSQL.Parameters.AddWithValue("@AUTHNUM", txtAuth.Text)
                cmdSQL.Parameters.AddWithValue("@NOTE", txtNote.Text)
                If IsDate(txtExpirationDate.Text) Then
                    ' Only text that IsDate accepts is sent; anything else stores NULL in EXPIRES.
                    cmdSQL.Parameters.AddWithValue("@EXPIRES", txtExpirationDate.Text)
                Else
                    cmdSQL.Parameters.AddWithValue("@EXPIRES", DBNull.Value)
                End If
                cmdSQL.Parameters.AddWithValue("@Allowed", Allowed)
                cmdSQL.Parameters.AddWithValue("@USED", Used)
                ' The batch ends with SELECT SCOPE_IDENTITY(), so ExecuteScalar returns the new
                ' key. It is kept as text in lblID and converted back with CDec for the reload.
                lblID.Text = CStr(cmdSQL.ExecuteScalar())
            End Using

            ' The new row is loaded so that later saves update it.
            tblData = New DataTable
            da = New SqlDataAdapter("SELECT * FROM AUTHS WHERE UID=@UID", cnLocal)
            da.SelectCommand.Parameters.AddWithValue("@UID", CDec(lblID.Text))
            ' AddWithKey brings the key schema into tblData, and the command builder then derives
            ' update and delete commands from this single-table SELECT.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            da.Fill(tblData)
            cmb = New SqlCommandBuilder(da)
            da.UpdateCommand = cmb.GetUpdateCommand
            da.DeleteCommand = cmb.GetDeleteCommand
            da.InsertCommand = cmb.GetInsertCommand
        Else
            'Update Code
            tblData.Rows(0).Item("INSTYPE") = lblInsType.Text
            tblData.Rows(0).Item("AUTHNUM") = txtAuth.Text
            tblData.Rows(0).Item("NOTE") = txtNote.Text
            If IsDate(txtExpirationDate.Text) Then
                tblData.Rows(0).Item("EXPIRES") = txtExpirationDate.Text
            Else
                tblData.Rows(0).Item("EXPIRES") = DBNull.Value
            End If
            tblData.Rows(0).Item("Allowed") = Allowed
            tblData.Rows(0).Item("USED") = Used

            ' Only the changed row 0 is sent. The generated UPDATE matches it by key.
            da.Update(tblData)

        End If

        ' Apply stays disabled until the next edit, so OK after a save does not save again.
        cmdApply.Enabled = False

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        ' Apply is called directly so that OK saves pending changes before closing. It is skipped
        ' when nothing changed.
        If cmdApply.Enabled Then cmdApply_Click(cmdApply, New System.EventArgs)
        Me.Close()

    End Sub

    Private Sub dtpExpires_CloseUp(ByVal sender As Object, ByVal e As EventArgs) Handles dtpExpires.CloseUp
        'Put the date into the text box
        txtExpirationDate.Text = Format(dtpExpires.Value, "MM/dd/yyyy")
        txtExpirationDate.Focus()
        txtExpirationDate.SelectAll()


    End Sub

    Private Sub dtpExpires_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtpExpires.MouseDown
        If IsDate(txtExpirationDate.Text) Then
            ' Syncs the picker to a typed date before its calendar opens, so the calendar starts
            ' at that date.
            dtpExpires.Value = txtExpirationDate.Text
        End If
    End Sub

    Private Sub frmAuths_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim strSQL As String

        ClearFields()

        ' An empty or non-numeric gloAuthID skips the query, leaving the form blank for a new
        ' record.
        lblID.Text = gloAuthID
        lblPt.Text = CStr(gloCurrentPatID)
        lblInsType.Text = gloInsType

        If lblID.Text <> "" And IsNumeric(lblID.Text) Then

            strSQL = "SELECT * FROM AUTHS WHERE UID=@UID"

            tblData = New DataTable

            da = New SqlDataAdapter(strSQL, cnLocal)
            da.SelectCommand.Parameters.AddWithValue("@UID", CDec(lblID.Text))
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            da.Fill(tblData)

            cmb = New SqlCommandBuilder(da)
            da.UpdateCommand = cmb.GetUpdateCommand
            da.DeleteCommand = cmb.GetDeleteCommand
            da.InsertCommand = cmb.GetInsertCommand

            ' When no row matches the ID, the fields stay cleared, and Apply then treats the
            ' record as new.
            If tblData.Rows.Count > 0 Then

                If IsDBNull(tblData.Rows(0).Item("Allowed").ToString) Then
                    udAllowed.Value = 0
                ElseIf Not IsNumeric(tblData.Rows(0).Item("Allowed").ToString) Then
                    udAllowed.Value = 0
                Else
                    udAllowed.Value = Val(tblData.Rows(0).Item("Allowed").ToString)
                End If

                If Not IsDBNull(tblData.Rows(0).Item("AUTHNUM").ToString) Then
                    txtAuth.Text = tblData.Rows(0).Item("AUTHNUM").ToString
                Else
                    txtAuth.Text = ""
                End If

                txtNote.Text = tblData.Rows(0).Item("NOTE").ToString

                If IsDBNull(tblData.Rows(0).Item("USED").ToString) Then
                    udUsed.Value = 0
                ElseIf Not IsNumeric(tblData.Rows(0).Item("USED").ToString) Then
                    udUsed.Value = 0
                Else
                    udUsed.Value = CDec(tblData.Rows(0).Item("USED").ToString)
                End If

                If Not IsDBNull(tblData.Rows(0).Item("EXPIRES").ToString) Then
                    ' A stored value that isn't a date resets the picker to today and leaves the
                    ' text empty.
                    If IsDate(tblData.Rows(0).Item("EXPIRES").ToString) Then
                        dtpExpires.Value = tblData.Rows(0).Item("EXPIRES")
                        txtExpirationDate.Text = dtpExpires.Value.ToString("MM/dd/yyyy")
                    Else
                        dtpExpires.Value = Today
                        txtExpirationDate.Text = ""
                    End If
                Else
                    dtpExpires.Value = Today
                End If

            Else

            End If

            ' The up-down texts are set to whole numbers; Convert.ToInt32 rounds any fractional
            ' value.
            udAllowed.Text = Convert.ToInt32(udAllowed.Value)
            udUsed.Text = Convert.ToInt32(udUsed.Value)

        End If

        ' Filling the controls above fired their change handlers, which enabled Apply; disabling
        ' it here means a freshly loaded record counts as unchanged.
        cmdApply.Enabled = False

    End Sub

    Private Sub txtAuth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAuth.TextChanged
        cmdApply.Enabled = True
    End Sub

    Private Sub txtNote_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNote.TextChanged
        cmdApply.Enabled = True
    End Sub

    Private Sub udAllowed_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles udAllowed.ValueChanged
        ' Remaining is Allowed minus Used, for example 10 minus 4 gives 6 and the first color. 3
        ' minus 5 gives -2, and zero or less gives the second color.
        lblRemaining.Text = udAllowed.Value - udUsed.Value
        If Val(lblRemaining.Text) > 0 Then
            lblRemaining.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)
        Else
            lblRemaining.BackColor = System.Drawing.ColorTranslator.FromOle(&H8080FF)
        End If
        cmdApply.Enabled = True
    End Sub

    Private Sub udUsed_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles udUsed.ValueChanged
        ' Same calculation as udAllowed_ValueChanged, so the label updates whichever count
        ' changes.
        lblRemaining.Text = udAllowed.Value - udUsed.Value
        If Val(lblRemaining.Text) > 0 Then
            lblRemaining.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFC0)
        Else
            lblRemaining.BackColor = System.Drawing.ColorTranslator.FromOle(&H8080FF)
        End If
        cmdApply.Enabled = True
    End Sub

    Private Sub txtExpirationDate_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtExpirationDate.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 moves focus to the picker and sends F4, which opens its drop-down calendar.
            dtpExpires.Select()
            SendKeys.Send("{F4}")
        End If
    End Sub

    Private Sub txtExpirationDate_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtExpirationDate.TextChanged
        If IsDate(txtExpirationDate.Text) Then
            ' Only dates strictly between MinDate and MaxDate are copied, because setting the
            ' picker's Value outside its range throws. Other text is kept in the box without
            ' changing the picker or enabling Apply.
            If CDate(txtExpirationDate.Text) > dtpExpires.MinDate And CDate(txtExpirationDate.Text) < dtpExpires.MaxDate Then
                dtpExpires.Value = txtExpirationDate.Text
                cmdApply.Enabled = True
            End If
        End If
    End Sub
End Class
