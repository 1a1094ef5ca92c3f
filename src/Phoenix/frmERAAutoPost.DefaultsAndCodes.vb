' Loads the lookup data the ERA auto-post form needs from the cnLocal connection: ERA files, each
' payer's saved posting defaults, transaction codes, reason codes with their exceptions, and user
' codes. The results go into the form's shared DataTables, DevExpress grids and combo boxes.
' LoadTransactionCodes fills each code combo and selects its first item. LoadERADefaults then
' writes the payer's saved codes over those selections and records iERADefaultUID. SaveERADefaults
' uses that UID to choose between INSERT and UPDATE, so if LoadTransactionCodes runs after
' LoadERADefaults, it replaces the loaded defaults. Most loaders show failures in a message box
' and carry on, while SaveERADefaults only returns False.
Imports System.Data.SqlClient

Partial Public Class frmERAAutoPost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every ERAS row into tblERAs, binds it to the file grid, hides the key, file-name and
    ''' payer-id columns, and filters the view to files with no POSTED_ON value.
    ''' </summary>
    Public Sub LoadERAFiles()
        ' A new table on each call means a reload replaces the grid's rows instead of appending to
        ' them.
        tblERAs = New System.Data.DataTable
        Using cmd As New SqlClient.SqlCommand

            cmd.CommandText = "Select [UID],[PAYER],[PAYER_ID],[PAYEE],[PAYEE_NPI],[CHECK_NUMBER],[CHECK_DATE],[PAY_TYPE]," _
                             & "[AMOUNT],[POSTED_ON],[POSTED_BY],[FILE_NAME] FROM [ERAS]"
            cmd.Connection = cnLocal

            Try
                Using RDR As SqlDataReader = cmd.ExecuteReader
                    tblERAs.Load(RDR)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' On a read failure the method returns before rebinding, so the grid keeps
                ' whatever data source it had before.
                Exit Sub
            End Try
        End Using

        gridERAFiles.DataSource = tblERAs
        ' Columns are rebuilt from the new table, so the name lookups below only work for columns
        ' the SELECT returns.
        Me.viewERAFiles.PopulateColumns()
        Me.viewERAFiles.Columns("UID").Visible = False
        Me.viewERAFiles.Columns("FILE_NAME").Visible = False
        Me.viewERAFiles.Columns("PAYER_ID").Visible = False
        Me.viewERAFiles.BestFitColumns()
        ' Posted files stay in tblERAs and are only hidden by the view's filter, so code reading
        ' the table directly still sees them.
        Me.viewERAFiles.ActiveFilterString = "[POSTED_ON] Is NULL"

    End Sub

    Public Sub LoadERADefaults()
        ' Reset before the lookup so SaveERADefaults inserts a new row when this payer has no
        ' saved defaults.
        iERADefaultUID = -1

        ' With no payer id nothing is read, iERADefaultUID stays -1 and CheckToEnableNextButton is
        ' not called.
        If lblPayerID.Tag <> "" Then
            Using cmd As New SqlCommand
                cmd.CommandText = "Select * FROM ERA_DEFAULTS WHERE PAYER_ID=@PAYERID"
                cmd.Connection = cnLocal
                cmd.Parameters.AddWithValue("@PAYERID", lblPayerID.Tag)
                Try
                    Using RDR As SqlDataReader = cmd.ExecuteReader
                        ' If several rows share the payer id, each one overwrites the controls in
                        ' turn, so the last row read wins, including its UID.
                        Do While RDR.Read
                            iERADefaultUID = RDR("UID")

                            'If a default value was entered in Edit Episodes set the next line
                            'to update the form's combobox
                            If RDR("PIP").ToString <> "" Then cboPIP.Text = RDR("PIP").ToString
                            ' An empty or NULL column leaves the combo at whatever
                            ' LoadTransactionCodes selected, so only stored codes replace the
                            ' first-item choice.
                            If RDR("SIP").ToString <> "" Then cboSIP.Text = RDR("SIP").ToString
                            If RDR("TIP").ToString <> "" Then cboTIP.Text = RDR("TIP").ToString
                            If RDR("PPIP").ToString <> "" Then cboPPIP.Text = RDR("PPIP").ToString
                            If RDR("PSIP").ToString <> "" Then cboPSIP.Text = RDR("PSIP").ToString
                            If RDR("PTIP").ToString <> "" Then cboPTIP.Text = RDR("PTIP").ToString

                            If RDR("WO1").ToString <> "" Then cboWO1.Text = RDR("WO1").ToString
                            If RDR("WO2").ToString <> "" Then cboWO2.Text = RDR("WO2").ToString

                            If RDR("Note1").ToString <> "" Then cboNote1.Text = RDR("Note1").ToString
                            If RDR("Note2").ToString <> "" Then cboNote2.Text = RDR("Note2").ToString

                            If RDR("ICB").ToString <> "" Then cboICB.Text = RDR("ICB").ToString
                            If RDR("ACB").ToString <> "" Then cboACB.Text = RDR("ACB").ToString

                            ' A NULL Mark_Secondary leaves the checkbox as it was; any non-zero
                            ' value counts as checked.
                            If IsDBNull(RDR("Mark_Secondary")) = False Then
                                If RDR("Mark_Secondary") = 0 Then
                                    ckMarkNextInsPrinted.Checked = False
                                Else
                                    ckMarkNextInsPrinted.Checked = True
                                End If
                            End If

                            ' Unlike Mark_Secondary, a NULL Ignore_Chargebacks explicitly clears
                            ' the checkbox.
                            If IsDBNull(RDR("Ignore_Chargebacks")) = False Then
                                If RDR("Ignore_Chargebacks") = 0 Then
                                    Me.ckIgnoreChargeBacks.Checked = False
                                Else
                                    Me.ckIgnoreChargeBacks.Checked = True
                                End If
                            Else
                                Me.ckIgnoreChargeBacks.Checked = False
                            End If

                        Loop
                    End Using
                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error On line " & Err.Erl)
                    ' Returning here also skips CheckToEnableNextButton, so the Next button's
                    ' state is not re-evaluated after a failed read.
                    Exit Sub
                End Try
            End Using

            CheckToEnableNextButton()

        End If
    End Sub

    ''' <summary>
    ''' Writes the chosen codes back to ERA_DEFAULTS for the payer in lblPayerID.Tag, the
    ''' counterpart of LoadERADefaults: a new row when none was loaded (iERADefaultUID = -1),
    ''' otherwise an update of that row. Returns False when the write fails.
    ''' </summary>
    Public Function SaveERADefaults() As Boolean
        ' With no payer nothing is written, but the caller is still told the save succeeded.
        If Convert.ToString(lblPayerID.Tag) = "" Then Return True
        Dim sSQL As String
        If iERADefaultUID = -1 Then
            ' SCOPE_IDENTITY returns the new row's UID to ExecuteScalar, so a second save in the
            ' same session updates this row instead of inserting another.
            sSQL = "INSERT INTO ERA_DEFAULTS (PAYER_ID,PIP,SIP,TIP,PPIP,PSIP,PTIP,WO1,WO2,Note1,Note2,ICB,ACB,Mark_Secondary,Ignore_Chargebacks) " &
                   "VALUES (@PAYER_ID,@PIP,@SIP,@TIP,@PPIP,@PSIP,@PTIP,@WO1,@WO2,@Note1,@Note2,@ICB,@ACB,@Mark_Secondary,@Ignore_Chargebacks); SELECT SCOPE_IDENTITY()"
        Else
            sSQL = "UPDATE ERA_DEFAULTS SET PAYER_ID=@PAYER_ID,PIP=@PIP,SIP=@SIP,TIP=@TIP,PPIP=@PPIP,PSIP=@PSIP,PTIP=@PTIP,WO1=@WO1,WO2=@WO2,Note1=@Note1,Note2=@Note2," &
                   "ICB=@ICB,ACB=@ACB,Mark_Secondary=@Mark_Secondary,Ignore_Chargebacks=@Ignore_Chargebacks WHERE UID=@UID"
        End If
        Using cmd As New SqlCommand(sSQL, cnLocal)
            cmd.Parameters.AddWithValue("@PAYER_ID", Convert.ToString(lblPayerID.Tag))
            For Each cbo As DevExpress.XtraEditors.ComboBoxEdit In {cboPIP, cboSIP, cboTIP, cboPPIP, cboPSIP, cboPTIP, cboWO1, cboWO2, cboNote1, cboNote2, cboICB, cboACB}
                ' Each parameter name is the combo's name minus its first three characters:
                ' "cboPIP" becomes "@PIP" and "cboNote1" becomes "@Note1". Renaming a combo
                ' therefore has to match a placeholder in both SQL strings.
                cmd.Parameters.AddWithValue("@" & cbo.Name.Substring(3), cbo.Text)
            Next
            ' Checkbox state is stored as 1 or 0, which LoadERADefaults reads back as zero versus
            ' non-zero.
            cmd.Parameters.AddWithValue("@Mark_Secondary", If(ckMarkNextInsPrinted.Checked, 1, 0))
            cmd.Parameters.AddWithValue("@Ignore_Chargebacks", If(ckIgnoreChargeBacks.Checked, 1, 0))
            Try
                If iERADefaultUID = -1 Then
                    iERADefaultUID = CInt(cmd.ExecuteScalar())
                Else
                    ' @UID is added only on this branch because only the UPDATE text references
                    ' it.
                    cmd.Parameters.AddWithValue("@UID", iERADefaultUID)
                    cmd.ExecuteNonQuery()
                End If
            Catch ex As Exception
                ' The exception is discarded and iERADefaultUID keeps its earlier value, so the
                ' caller only learns that the write failed.
                Return False
            End Try
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Binds an empty tblPaymentDetails with the ERA_DETAILS columns, so the grid is set up before
    ''' any ERA is loaded.
    ''' </summary>
    Private Sub LoadEmptyPaymentDetails()
        tblPaymentDetails = New DataTable("ERA_DETAILS")
        ' Only the -999 filter keeps the table empty, and Load still takes its column schema from
        ' the reader.
        Using cmdGetTable As New SqlCommand("SELECT * FROM ERA_DETAILS WHERE BILLING = -999", cnLocal)
            Try
                Using readerDetails As SqlDataReader = cmdGetTable.ExecuteReader
                    tblPaymentDetails.Load(readerDetails)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' A failed schema read skips the grid binding and all three Configure steps.
                Exit Sub
            End Try
        End Using
        gridPaymentDetails.DataSource = tblPaymentDetails
        ConfigureGridColumns()
        ConfigureGridFormatting()
        ConfigureRepositoryItems()
        ' The grid's checkbox selector is bound to the SELECTED column, so ERA_DETAILS must supply
        ' a column of that name.
        viewPaymentDetails.OptionsSelection.CheckBoxSelectorField = "SELECTED"
    End Sub

    Private Sub lblPayer_Click(sender As Object, e As EventArgs) Handles lblPayerIs.Click

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Public Sub LoadTransactionCodes()

        ' Clearing first stops repeated calls from duplicating items, since the loop below only
        ' ever adds.
        cboICB.Properties.Items.Clear()
        cboNote1.Properties.Items.Clear()
        cboNote2.Properties.Items.Clear()
        cboPIP.Properties.Items.Clear()
        cboPPIP.Properties.Items.Clear()
        cboPSIP.Properties.Items.Clear()
        cboPTIP.Properties.Items.Clear()
        cboSIP.Properties.Items.Clear()
        cboTIP.Properties.Items.Clear()
        cboWO1.Properties.Items.Clear()
        cboWO2.Properties.Items.Clear()

        tblTransactionCodes = New DataTable("TRANSACTION_CODES")
        Dim iRowCount As Integer
        ' The CASE turns each single-character CODE_TYPE into a purpose label, and the Select Case
        ' below matches on those exact labels, so the two lists must be changed together.
        Dim sCommandText As String = "Select QCODE, [DESCRIPTION], CODE_PURPOSE = "
        sCommandText = sCommandText & "CASE CODE_TYPE " _
                            & "When 'N' THEN 'Note' " _
                            & "When '1' then 'Insurance Payment' " _
                            & "When 'H' then 'Adjustment Charge' " _
                            & "When 'A' then 'Adjustment Credit' " _
                            & "When '2' then 'Secondary Insurance Payment' " _
                            & "When 'I' then 'Insurance Adjustment'	" _
                            & "When '3' then 'Tertiary Insurance Payment' " _
                            & "When '4' then 'Partial Primary Insurance Payment' " _
                            & "When '5' then 'Partial Secondary Insurance Payment' " _
                            & "When '6' then 'Partial Tertiary Insurance Payment' " _
                            & "When 'B' then 'Insurance Charge Back' END "
        ' The WHERE list holds exactly the eleven types the CASE handles, so every returned row
        ' gets a non-NULL CODE_PURPOSE.
        sCommandText = sCommandText & "FROM [Transaction_Code] " _
                           & "WHERE CODE_TYPE IN ('1','2','3','4','5','6','N','H','A','B','I') " _
                           & "ORDER BY QCODE"

        Using cmdGetTransCodes As New SqlCommand(sCommandText, cnLocal)

            Try
                Using RDR As SqlClient.SqlDataReader = cmdGetTransCodes.ExecuteReader
                    tblTransactionCodes.Load(RDR)
                End Using
            Catch ex As Exception
                ' There is no exit here: after a failure the table may be empty, the loop adds
                ' nothing and the combos stay empty.
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error on line " & Err.Erl)
            End Try
        End Using

        ' Some purposes feed more than one combo. A row with CODE_TYPE 'A' becomes 'Adjustment
        ' Credit' and its QCODE goes into both cboWO1 and cboWO2, as 'I' rows also do. 'N' rows
        ' fill both note combos, and 'H' rows fill cboACB.
        If tblTransactionCodes.Rows.Count > 0 Then
            For iRowCount = 0 To tblTransactionCodes.Rows.Count - 1
                Select Case tblTransactionCodes.Rows(iRowCount).Item("CODE_PURPOSE").ToString
                    Case "Note"
                        cboNote1.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                        cboNote2.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                    Case "Insurance Payment"
                        cboPIP.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                    Case "Adjustment Charge"
                        cboACB.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                    Case "Adjustment Credit"
                        cboWO1.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                        cboWO2.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                    Case "Secondary Insurance Payment"
                        cboSIP.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                    Case "Insurance Adjustment"
                        cboWO1.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                        cboWO2.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                    Case "Tertiary Insurance Payment"
                        cboTIP.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                    Case "Partial Primary Insurance Payment"
                        cboPPIP.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                    Case "Partial Secondary Insurance Payment"
                        cboPSIP.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                    Case "Partial Tertiary Insurance Payment"
                        cboPTIP.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)
                    Case "Insurance Charge Back"
                        cboICB.Properties.Items.Add(tblTransactionCodes.Rows(iRowCount).Item("QCODE").ToString)

                End Select
            Next
        End If

        ' Each non-empty combo starts on its first item, which is the lowest QCODE because of the
        ' ORDER BY; LoadERADefaults can then overwrite these selections.
        With cboICB
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboNote1
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboNote2
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboPIP
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboPPIP
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboPSIP
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboPTIP
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboSIP
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboTIP
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboWO1
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboWO2
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

        With cboACB
            If .Properties.Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

    End Sub

    Public Sub LoadReasonCodes()

        tblReasonCodes = New DataTable("REASON_CODES")

        ' The LEFT join keeps reason codes with no linked transaction code, and ISNULL gives them
        ' '' rather than NULL in TRANSACTION_CODE.
        Dim sCommandText As String = "SELECT ERA_REASON_CODES.QCODE, ERA_REASON_CODES.Short_Description AS NOTE, ERA_REASON_CODES.Payment_Action, ERA_REASON_CODES.Adjustment_Action, "
        sCommandText = sCommandText & "ERA_REASON_CODES.BC1, ERA_REASON_CODES.BC2, ERA_REASON_CODES.Print_On_Statement, ISNULL(TRANSACTION_CODE.QCODE, '') AS TRANSACTION_CODE "
        sCommandText = sCommandText & "FROM ERA_REASON_CODES LEFT OUTER JOIN TRANSACTION_CODE ON ERA_REASON_CODES.Transaction_Code = TRANSACTION_CODE.UID ORDER BY ERA_REASON_CODES.QCODE"

        Using cmdGetReasonCodes As New SqlClient.SqlCommand(sCommandText, cnLocal)

            Try
                Using rdr As SqlDataReader = cmdGetReasonCodes.ExecuteReader
                    tblReasonCodes.Load(rdr)
                End Using
            Catch ex As Exception
                ' A failure here is only reported, and the exceptions query below still runs.
                MsgBox(ex.Message)
            End Try
        End Using

        tblReasonCodeExceptions = New DataTable("EXCEPTIONS")

        ' The INNER join returns one row per exception, each carrying its reason code's QCODE and
        ' NOTE. Reason codes without exceptions do not appear here, while the transaction code
        ' still comes through a LEFT join.
        sCommandText = "SELECT ERA_REASON_CODES.QCODE, ERA_REASON_CODES.Short_Description AS NOTE, ERA_REASON_EXCEPTIONS.UID, ERA_REASON_EXCEPTIONS.REASON_CODE_UID, ERA_REASON_EXCEPTIONS.PARTICIPATING, "
        sCommandText = sCommandText & "ERA_REASON_EXCEPTIONS.ACCEPT_ASSIGNMENT, ERA_REASON_EXCEPTIONS.PAYMENT_TYPE, ERA_REASON_EXCEPTIONS.INSURANCE_CATEGORY1, ERA_REASON_EXCEPTIONS.INSURANCE_CATEGORY2, "
        sCommandText = sCommandText & "ERA_REASON_EXCEPTIONS.INSURANCE_CATEGORY3, ERA_REASON_EXCEPTIONS.INSURANCE, ERA_REASON_EXCEPTIONS.PAYMENT_ACTION, ERA_REASON_EXCEPTIONS.ADJUSTMENT_ACTION, "
        sCommandText = sCommandText & "ERA_REASON_EXCEPTIONS.PRINT_ON_STATEMENT, ERA_REASON_EXCEPTIONS.BC1, ERA_REASON_EXCEPTIONS.BC2, ISNULL(TRANSACTION_CODE.QCODE, '') AS TRANSACTION_CODE "
        sCommandText = sCommandText & "FROM ERA_REASON_CODES INNER JOIN ERA_REASON_EXCEPTIONS ON ERA_REASON_CODES.UID = ERA_REASON_EXCEPTIONS.REASON_CODE_UID "
        sCommandText = sCommandText & "LEFT OUTER JOIN TRANSACTION_CODE ON ERA_REASON_EXCEPTIONS.TRANSACTION_CODE = TRANSACTION_CODE.UID"

        Using cmdGetReasonCodeExceptions As New SqlClient.SqlCommand(sCommandText, cnLocal)

            Try
                Using rdr As SqlDataReader = cmdGetReasonCodeExceptions.ExecuteReader
                    tblReasonCodeExceptions.Load(rdr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

    End Sub


    Public Sub LoadUsers()
        cboUserCode.Properties.Items.Clear()
        Using cmd As New SqlCommand
            ' Only users whose QCODE equals the USER_QCODE stored in USER_SECURITY for their UID
            ' are listed.
            cmd.CommandText = "SELECT QCODE FROM PHX_SHARED.DBO.[USERS] " _
                            & "WHERE USERS.QCODE = (SELECT [USER_QCODE] FROM [USER_SECURITY] WHERE [USER_UID]=PHX_SHARED.DBO.[USERS].[UID]) " _
                            & "ORDER BY QCODE"
            cmd.Connection = cnLocal
            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    Do While rdr.Read
                        cboUserCode.Properties.Items.Add(rdr(0))
                    Loop
                End Using
            Catch ex As Exception

                MsgBox(ex.Message)
            End Try
        End Using

        Me.cboUserCode.SelectedText = frmMain2.lblCurrentUser.Text
        ' IndexOf returns -1 when the current user is not in the list, which leaves the combo with
        ' no selected item.
        Me.cboUserCode.SelectedIndex = cboUserCode.Properties.Items.IndexOf(frmMain2.lblCurrentUser.Text)

        Using cmd As New SqlCommand
            ' A stored POST_ERAS_AS preference replaces the current-user selection, but only when
            ' it names a user already in the list; otherwise the current user stays selected.
            cmd.CommandText = "SELECT [STR_VALUE] FROM [USER_SETTINGS] WHERE AREA='USER_PREFERENCES' and SELECTION = 'POST_ERAS_AS' AND USER_CODE=@USERCODE"
            cmd.Connection = cnLocal

            cmd.Parameters.AddWithValue("@USERCODE", frmMain2.lblCurrentUser.Text)

            Try
                Using rdr As SqlDataReader = cmd.ExecuteReader
                    Do While rdr.Read
                        If IsDBNull(rdr(0)) = False Then
                            ' If several preference rows match, each listed one is selected in
                            ' turn and the last one read wins.
                            If cboUserCode.Properties.Items.Contains(rdr(0)) Then
                                cboUserCode.SelectedIndex = cboUserCode.Properties.Items.IndexOf(rdr(0))
                            End If
                        End If

                    Loop
                End Using
            Catch ex As Exception

                MsgBox(ex.Message)

            End Try
        End Using

    End Sub



End Class
