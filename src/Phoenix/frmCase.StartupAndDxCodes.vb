' Startup runs once from the timer tick. It reads the panel preferences and loads the diagnosis
' codes, the date types, the insurance types and the MSP reasons into lists, grid columns and
' lookups. It then runs the other lookup loaders and sets the form up for a new case (negative
' iUID) or an existing one, before FillFields. The claim dates grid uses the parallel date lists
' to fill each row's qualifier and to lock or unlock its To cell. FillDxCodes loads the diagnosis
' grid for case iUID. SaveDxList checks that grid against acsDXCodes and then writes it back to
' CASE_DX, numbering the rows in grid order.
Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    Private Sub tmrGo_Tick(sender As Object, e As EventArgs) Handles tmrGo.Tick
        Dim blnShowHxPanel As Boolean = False
        Dim blnShowMedPanel As Boolean = False
        ' Disabling the timer first makes this handler run only once; left enabled, every interval
        ' would reload all lists and reset the form.
        tmrGo.Enabled = False
        ' acsDXCodes and lstDxDescriptions are filled in the same loop, so index n of one pairs
        ' with index n of the other. SaveDxList later checks codes against acsDXCodes.
        acsDXCodes = New AutoCompleteStringCollection()
        lstDxDescriptions = New List(Of String)
        Using cmd As New SqlClient.SqlCommand("SELECT [SHOW_MEDS], [SHOW_PMHX] FROM PREFERENCES", cnLocal)
            Try
                Using drPrefs As SqlClient.SqlDataReader = cmd.ExecuteReader()
                    ' Every PREFERENCES row is read, and a value of 1 in any row turns a panel on.
                    ' With no rows, or only NULL values, both flags stay False and both groups are
                    ' hidden.
                    While drPrefs.Read
                        If Not IsDBNull(drPrefs(0)) Then
                            If drPrefs(0) = 1 Then blnShowMedPanel = True
                        End If
                        If Not IsDBNull(drPrefs(1)) Then
                            If drPrefs(1) = 1 Then blnShowHxPanel = True
                        End If
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
                ' A preferences error closes the window, since no lists, lookups or case fields
                ' are loaded.
                Me.Close()
                Exit Sub
            End Try
        End Using
        ' SHOW_MEDS (column 0) controls the medications group and SHOW_PMHX (column 1) the medical
        ' history group.
        If Not blnShowMedPanel Then Me.lcgMedications.HideToCustomization()
        If Not blnShowHxPanel Then Me.lcgMedicalHistory.HideToCustomization()

        Using cmd As New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM [DIAGNOSIS] ORDER BY QCODE", cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    While dr.Read
                        acsDXCodes.Add(dr(0).ToString)
                        lstDxDescriptions.Add(dr(1).ToString)
                    End While
                End Using
            Catch ex As Exception
                ' Unlike a preferences error, this only shows the message and startup goes on with
                ' whatever codes were read. SaveDxList then rejects any code that is missing from
                ' acsDXCodes.
                MsgBox(ex.Message)
            End Try
        End Using

        ' The combo items, lstDateTypes and lstDateQualifers are appended in the same order,
        ' sorted by DESCRIPTION. A description's index in lstDateTypes therefore finds its QCODE
        ' in lstDateQualifers, which flxCaseClaimDates_CellValueChanged depends on.
        lstDateTypes = New List(Of String)
        lstDateQualifers = New List(Of String)
        Dim dateType As DataGridViewComboBoxColumn = flxCaseClaimDates.Columns(colDateType.Index)
        Using cmd As New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 2 ORDER BY DESCRIPTION", cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    While dr.Read
                        dateType.Items.Add(dr("DESCRIPTION").ToString)
                        lstDateTypes.Add(dr("DESCRIPTION").ToString)
                        lstDateQualifers.Add(dr("QCODE").ToString)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using

        ' One table feeds all three insurance type lookups, which show DESCRIPTION and store
        ' QCODE. If the query fails, the table stays empty and the lookups offer nothing.
        tblInsTypes = New DataTable
        Using cmd As New SqlClient.SqlCommand("SELECT QCODE, DESCRIPTION FROM PICKLIST_ITEMS WHERE PICKLIST_UID = 4 ORDER BY QCODE", cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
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
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    tblMSPReasons.Load(dr)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End Using
        ' This lookup is enabled only while the secondary insurance type is "MB", as set in
        ' lupCaseSecondaryInsType_EditValueChanged.
        lupCaseMSPReason.Properties.DataSource = tblMSPReasons
        lupCaseMSPReason.Properties.DisplayMember = "DESCRIPTION"
        lupCaseMSPReason.Properties.ValueMember = "QCODE"


        LoadInsuranceLookups()
        LoadAddressLookups()
        LoadProviderLookups()
        LoadGuarantorLookups()
        LoadPatientLookups()
        LoadARStatusCodeLookups()

        ' The adapter is created here but not run; it covers every PATIENT_CASE row, ordered by
        ' QCODE.
        daCase = New SqlClient.SqlDataAdapter("SELECT * FROM PATIENT_CASE ORDER BY QCODE", cnLocal)
        ' A negative iUID means a new case. For example, with iUID = -1 the fields are cleared, an
        ' automatic code is kept in sAutoQCode and shown in txtQCode, and the initial date is set
        ' to today. Zero or more means editing, and FillFields runs in both cases.
        If iUID < 0 Then
            ClearFields()
            Me.Text = "Quick Add Case"
            sAutoQCode = BuildAutoQCode()
            txtQCode.Text = sAutoQCode
            dtpCaseInitialDate.EditValue = Today()
            txtCaseDescription.Focus()
        ElseIf iUID > -1 Then
            'edit an existing case
            Me.Text = "Quick Edit Case"
        End If
        FillFields()
    End Sub
    Private Sub lcgPatientDemos_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles lcgPatientDemos.CustomButtonClick

        ' Header button 0 expands and button 1 collapses, both through ExpandAll with Nothing as
        ' the second argument.
        If e.Button Is lcgPatientDemos.CustomHeaderButtons(0) Then
            ExpandAll(True, Nothing)
        ElseIf e.Button Is lcgPatientDemos.CustomHeaderButtons(1) Then
            ExpandAll(False, Nothing)
        End If
    End Sub
    Private Sub flxCaseClaimDates_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles flxCaseClaimDates.CellValueChanged
        ' RowIndex > -1 excludes the header row. Only the date type column fills a qualifier, but
        ' an edit in any column outside loading enables the header button.
        If e.ColumnIndex = colDateType.Index And e.RowIndex > -1 Then
            If lstDateTypes.Contains(CStr(flxCaseClaimDates.CurrentCell.Value)) Then
                ' The lookup reads CurrentCell rather than the cell named in e. If the chosen
                ' description sits at index 3 of lstDateTypes, lstDateQualifers(3) goes into the
                ' qualifier column. Duplicate descriptions resolve to the first match.
                Dim iIndex As Integer = lstDateTypes.IndexOf(CStr(flxCaseClaimDates.CurrentCell.Value))
                flxCaseClaimDates.CurrentRow.Cells(colDateQualifiers.Index).Value = lstDateQualifers(iIndex).ToString
                ' A qualifier containing "(Range)" makes the row's To cell editable with a white
                ' background; any other qualifier makes it read-only and gray.
                If lstDateQualifers(iIndex).Contains("(Range)") Then
                    flxCaseClaimDates.CurrentRow.Cells(colDateTo.Index).ReadOnly = False
                    flxCaseClaimDates.CurrentRow.Cells(colDateTo.Index).Style.BackColor = Color.White
                Else
                    flxCaseClaimDates.CurrentRow.Cells(colDateTo.Index).ReadOnly = True
                    flxCaseClaimDates.CurrentRow.Cells(colDateTo.Index).Style.BackColor = Color.Gray
                End If
            End If
            ' The Count check avoids an index error when the group has fewer than two header
            ' buttons. blnLoading keeps values set while filling the grid from enabling the
            ' button.
            If Not blnLoading And lcgCaseDates.CustomHeaderButtons.Count > 1 Then lcgCaseDates.CustomHeaderButtons(1).Properties.Enabled = True
        ElseIf e.RowIndex > -1 And Not blnLoading Then
            If lcgCaseDates.CustomHeaderButtons.Count > 1 Then lcgCaseDates.CustomHeaderButtons(1).Properties.Enabled = True
        End If
    End Sub
    Private Sub lupCaseSecondaryInsType_EditValueChanged(sender As Object, e As EventArgs) Handles lupCaseSecondaryInsType.EditValueChanged
        ' EditValue holds the QCODE, because ValueMember is QCODE.
        If lupCaseSecondaryInsType.EditValue = "MB" Then
            lupCaseMSPReason.Enabled = True
        Else
            lupCaseMSPReason.Enabled = False
        End If
        If Me.lcgCase.CustomHeaderButtons.Count > 2 Then cmdSave.Enabled = blnCanSave
        ' Any change of the secondary type resets the Save button to blnCanSave.
        cmdSave.Enabled = blnCanSave
    End Sub
    Private Sub FillDxCodes()
        Dim iCaseID As Integer = -1
        ' The grid is cleared before the case check, so a new case (negative iUID) ends with an
        ' empty diagnosis grid.
        flxDxCodes.Rows.Clear()
        iCaseID = iUID
        If iCaseID < 0 Then Exit Sub

        ' blnLoadingValues stays True while rows are added, so code that checks it can tell loaded
        ' rows from user edits.
        blnLoadingValues = True
        ' The inner join hides CASE_DX rows whose CODE has no DIAGNOSIS entry. Rows appear in
        ' SORT_ORDER, the numbering that SaveDxList writes.
        Using cmd As New SqlClient.SqlCommand("SELECT CASE_DX.*, DIAGNOSIS.DESCRIPTION, DIAGNOSIS.EXPIRATION_DATE FROM CASE_DX INNER JOIN DIAGNOSIS ON CASE_DX.CODE = DIAGNOSIS.QCODE WHERE CASEID=" & iCaseID & " ORDER BY SORT_ORDER", cnLocal)
            Try
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    While dr.Read
                        Dim objDxRow As DataGridViewRow = New DataGridViewRow
                        objDxRow.CreateCells(flxDxCodes)
                        objDxRow.Cells(colDxUID.Index).Value = dr("UID")
                        objDxRow.Cells(colDxDescription.Index).Value = dr("DESCRIPTION")
                        objDxRow.Cells(colDxCode.Index).Value = dr("CODE")
                        ' Dates are shown as short-date text. NULL or non-date values leave the
                        ' cell empty.
                        If IsDate(dr("EXPIRATION")) Then
                            objDxRow.Cells(colDxExpiration.Index).Value = FormatDateTime(CDate(dr("EXPIRATION")), DateFormat.ShortDate)
                        End If
                        If IsDate(dr("ONSET")) Then
                            objDxRow.Cells(colDxOnsetDate.Index).Value = FormatDateTime(CDate(dr("ONSET")), DateFormat.ShortDate)
                        End If
                        flxDxCodes.Rows.AddRange(objDxRow)
                    End While
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        blnLoadingValues = False
        ' After a load, header button 3 of the diagnosis group starts disabled.
        lcgDxCodes.CustomHeaderButtons(3).Properties.Enabled = False
    End Sub
    Private Function SaveDxList() As Boolean
        ' The first pass checks every row before anything is written, so a single bad code or date
        ' stops the save with no database change. Rows with a blank code skip the code check, but
        ' their dates are still checked.
        For Each dr As DataGridViewRow In Me.flxDxCodes.Rows
            If Not dr.IsNewRow Then
                If Convert.ToString(dr.Cells(colDxCode.Index).Value).Trim() <> "" Then
                    ' A code must match an entry loaded into acsDXCodes at startup.
                    If Not acsDXCodes.Contains(CStr(dr.Cells(colDxCode.Index).Value)) Then
                        MsgBox("The diagnosis code '" & dr.Cells(colDxCode.Index).Value & "' does not exist. Please correct this code before continuing!", MsgBoxStyle.OkOnly, "Diagnosis not found")
                        Return False
                    End If
                End If
                If Convert.ToString(dr.Cells(colDxOnsetDate.Index).Value).Trim() <> "" Then
                    If Not IsDate(dr.Cells(colDxOnsetDate.Index).Value) Then
                        MsgBox("The Onset Date for diagnosis code '" & dr.Cells(colDxCode.Index).Value & "' does not appear to be a valid date. Please correct this date or remove it before continuing!", MsgBoxStyle.OkOnly, "Onset Date Invalid")
                        Return False
                    End If
                End If
                If Convert.ToString(dr.Cells(colDxExpiration.Index).Value).Trim() <> "" Then
                    If Not IsDate(dr.Cells(colDxExpiration.Index).Value) Then
                        MsgBox("The Expiration Date for diagnosis code '" & dr.Cells(colDxCode.Index).Value & "' does not appear to be a valid date. Please correct this date or remove it before continuing!", MsgBoxStyle.OkOnly, "Expiration Date Invalid")
                        Return False
                    End If
                End If
            End If
        Next
        Dim iCaseUID As Integer
        Dim iNewDxUID As Integer
        iCaseUID = iUID
        ' A case without an ID (negative iUID) passes validation but returns False, because
        ' CASE_DX rows need a CASEID.
        If iCaseUID < 0 Then Return False
        ' i counts rows in grid order and becomes SORT_ORDER. For rows A, B and C, the orders are
        ' 1, 2 and 3. If B's code is blanked, B is deleted and A and C keep 1 and 3, since i still
        ' counts B. The new-row placeholder is last, so it does not shift any number.
        Dim i As Integer = 0
        For Each dr As DataGridViewRow In Me.flxDxCodes.Rows
            i += 1
            If Not dr.IsNewRow Then
                ' A numeric UID marks a row already in CASE_DX. Such a row is updated, or deleted
                ' if its code is blank. A row with no UID is inserted only if it has a code, so a
                ' blank new row is ignored.
                If IsNumeric(Convert.ToString(dr.Cells(colDxUID.Index).Value)) Then
                    If Convert.ToString(dr.Cells(colDxCode.Index).Value).Trim() <> "" Then
                        Using cmd As New SqlClient.SqlCommand("UPDATE [CASE_DX] SET [CODE]=@CODE,[ONSET]=@ONSET,[EXPIRATION]=@EXPIRATION, SORT_ORDER=@SORT_ORDER WHERE UID=@UID", cnLocal)
                            cmd.Parameters.AddWithValue("@CODE", dr.Cells(colDxCode.Index).Value)
                            ' Onset and expiration cells that are not dates are written as NULL.
                            If IsDate(dr.Cells(colDxOnsetDate.Index).Value) Then
                                cmd.Parameters.AddWithValue("@ONSET", dr.Cells(colDxOnsetDate.Index).Value)
                            Else
                                cmd.Parameters.AddWithValue("@ONSET", DBNull.Value)
                            End If
                            If IsDate(dr.Cells(colDxExpiration.Index).Value) Then
                                cmd.Parameters.AddWithValue("@EXPIRATION", dr.Cells(colDxExpiration.Index).Value)
                            Else
                                cmd.Parameters.AddWithValue("@EXPIRATION", DBNull.Value)
                            End If
                            cmd.Parameters.AddWithValue("@SORT_ORDER", i)
                            cmd.Parameters.AddWithValue("@UID", dr.Cells(colDxUID.Index).Value)
                            Try
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                                ' A failed write shows a message and stops the save with False.
                                MsgBox(ex.Message)
                                Return False
                            End Try
                        End Using
                    Else
                        Using cmd As New SqlClient.SqlCommand("DELETE FROM [CASE_DX] WHERE UID = @UID", cnLocal)
                            cmd.Parameters.AddWithValue("@UID", dr.Cells(colDxUID.Index).Value)
                            Try
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                ' A failure returns at once; rows written earlier in this pass
                                ' stay written.
                                Return False
                            End Try
                        End Using
                    End If
                Else
                    If Convert.ToString(dr.Cells(colDxCode.Index).Value).Trim() <> "" Then
                        ' SELECT @@IDENTITY after the INSERT gives the new UID back through
                        ' ExecuteScalar.
                        Using cmd As New SqlClient.SqlCommand("INSERT INTO [dbo].[CASE_DX] ([CODE],[PTID],[CASEID],[ONSET],[EXPIRATION],[SORT_ORDER]) VALUES (@CODE,@PTID,@CASEID,@ONSET,@EXPIRATION,@SORT_ORDER); SELECT @@IDENTITY", cnLocal)
                            cmd.Parameters.AddWithValue("@CODE", dr.Cells(colDxCode.Index).Value)
                            cmd.Parameters.AddWithValue("@PTID", iPTID)
                            cmd.Parameters.AddWithValue("@CASEID", iCaseUID)
                            If IsDate(dr.Cells(colDxOnsetDate.Index).Value) Then
                                cmd.Parameters.AddWithValue("@ONSET", dr.Cells(colDxOnsetDate.Index).Value)
                            Else
                                cmd.Parameters.AddWithValue("@ONSET", DBNull.Value)
                            End If
                            If IsDate(dr.Cells(colDxExpiration.Index).Value) Then
                                cmd.Parameters.AddWithValue("@EXPIRATION", dr.Cells(colDxExpiration.Index).Value)
                            Else
                                cmd.Parameters.AddWithValue("@EXPIRATION", DBNull.Value)
                            End If
                            cmd.Parameters.AddWithValue("@SORT_ORDER", i)
                            Try
                                iNewDxUID = cmd.ExecuteScalar()
                                ' The new UID is stored in the row so that a later save updates it
                                ' instead of inserting it again. blnLoadingValues brackets that
                                ' write so it is treated like a load and not as an edit.
                                blnLoadingValues = True
                                dr.Cells(colDxUID.Index).Value = iNewDxUID
                                blnLoadingValues = False
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                Return False
                            End Try
                        End Using
                    End If
                End If
            End If
        Next
        ' True means every row passed the checks and every write succeeded.
        Return True
    End Function
End Class
